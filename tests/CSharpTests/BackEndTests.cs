/*
 * Runs the generated service client against a live back-end server over HTTP. xUnit builds a new
 * instance of the class for each test, so every test gets its own server on a free port. Each test
 * also gets a client whose calls are buffered by THttpClient and posted on Flush. Most calls pass
 * RelUid either bare or with "|0" or "|0|0" appended, exactly as each operation is called below.
 * The assertions check values the server returns for that relation id and for CompanyId. Disposal
 * closes the client's transport before it stops the server.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using ServiceInterface.GlobalStructs;
using Thrift.Protocol;
using Thrift.Transport;
using Xunit;

/// <summary>
/// The service's jobs end to end: BTRF03ServiceSL.Client over TBinaryProtocol and THttpClient,
/// through HTTP on 127.0.0.1, to the Processor and the back-end stand-in (stubs/BackEnd).
/// </summary>
public class BackEndTests : IDisposable
{
  /// <summary>
  /// The relation id the server answers for. The last test shows that a different id comes back as
  /// an EvoException.
  /// </summary>
  private const string RelUid = "{6B1E4C2A-3F0D-4E8B-9C71-2A5D8E0F1B34}";
  /// <summary>
  /// Passed together with the "RELCOMPA"/"CompaId" pointer pair, both to look up orders by property
  /// and to list documents.
  /// </summary>
  private const long CompanyId = 1001;
  /// <summary>
  /// Field initializers run before the constructor body, so the server is already listening when
  /// the constructor reads server.Uri.
  /// </summary>
  private readonly BackEnd.BackEndServer server = BackEnd.BackEndServer.StartOnFreePort();
  private readonly THttpClient http;
  private readonly BTRF03ServiceSL.Client client;

  public BackEndTests()
  {
    http = new THttpClient(server.Uri);
    // The protocol only fills THttpClient's buffer, and nothing reaches the server until the
    // client flushes at the end of a call.
    client = new BTRF03ServiceSL.Client(new TBinaryProtocol(http));
  }

  public void Dispose()
  {
    // The transport is released first, while the server it talks to still exists.
    http.Dispose();
    server.Dispose();
  }

  /// <summary>
  /// Wraps the given properties in a collection with an empty return struct. Called with no
  /// arguments, it gives an empty list, as the order line uses.
  /// </summary>
  private static TPRPPRPVAStructColl Props(params TPRPPRPVAStruct[] values)
  {
    return new TPRPPRPVAStructColl { TGLBReturn = new TGLBReturnStruct(), TPRPPRPVAStructColl_ = values.ToList() };
  }

  [Fact]
  public void OrderSentIsListedByDateRangeAndWacsReferenceWithItsLines()
  {
    // The same object is sent with the order and later used as the search key, so the WACS lookup
    // can match only if the value is stored as sent.
    var wacs = new TPRPPRPVAStruct { FldPRPPR_ID = 300007, FldValue = "WACS-77", FldPointerTable = "", FldPointerCd = "", FldDummy200 = "", TGLBReturn = new TGLBReturnStruct() };
    var order = new TORD_ExternalOrdersStruct_V4
    {
      TExternalOrderHeaderStruct = new TExternalOrderHeaderStruct_V4 { Tag = "Cart 1", Remark = "" },
      TExternalOrderTPRPPRPVAStructColl = Props(wacs),
      TExternalOrderDetailsStructColl = new List<TExternalOrderDetailsStruct_V4>
      {
        new TExternalOrderDetailsStruct_V4 { Position = 1, ArticleNumber = "BO-0242236565", Quantity = 8, CustomerPurchasePrice = 9.92, EndCustomerGrossPrice = 12.40, TExternalOrderTPRPPRPVAStructColl = Props() }
      },
      TGLBReturn = new TGLBReturnStruct()
    };

    TORD_ExternalOrdersStruct_V4 sent = client.ORD00_SendOrder_V5(RelUid + "|0|0", order);
    // The range is one hour either side of now, as OLE Automation dates (days as a double; one
    // hour is 1/24 ≈ 0.0417). An order sent just before falls inside it.
    TORDORDERCollStruct byDate = client.ORD00_GetOrdersByCustomerAndDateTimeRange_V2(RelUid + "|0", DateTime.Now.AddHours(-1).ToOADate(), DateTime.Now.AddHours(1).ToOADate());
    TORDORDERCollStruct byWacs = client.ORD00_GetOrdersByTPRPPRPVAStruct(RelUid + "|0", "RELCOMPA", "CompaId", CompanyId, wacs);
    // sent.TOrderId, which the send returns, ties the three queries to the one order.
    TORDORDERInfoStructExt detail = client.ORD00_GetCompleteOrderAndDetailInformation(RelUid + "|0", 7, sent.TOrderId);

    Assert.Equal(0, sent.TGLBReturn.ReturnCode);
    // The predicate lets other orders share the date range, but Single still fails if this id is
    // listed twice or not at all.
    Assert.Equal("Cart 1", byDate.TORDORDERStructColl.Single(o => o.FldOrderId == sent.TOrderId).FldTag);
    // Single without a predicate: exactly one order may carry this WACS value.
    Assert.Equal(sent.TOrderId, byWacs.TORDORDERStructColl.Single().FldOrderId);
    Assert.Equal(8, detail.TORDORDEDCollStruct.Single().TORDORDEDStruct.FldQuantityOrdered);
  }

  [Fact]
  public void PriceListEndpointsAreTheCompanys()
  {
    TINVPricelistEndpointCollStruct endpoints = client.INV00_GetPricelistEnpointCollByRELUid_V0(RelUid);

    // Compares the sequences element by element, in order, so the endpoints must come back as 1
    // then 2.
    Assert.Equal(new long[] { 1, 2 }, endpoints.FlxTINVPricelistEndpointStructColl.Select(e => e.FlxEndpointId));
    Assert.Equal(new[] { "BO", "VA" }, endpoints.FlxTINVPricelistEndpointStructColl[0].FlxBrandCollObs);
  }

  [Fact]
  public void PricesAreCalculatedWithAlternatives()
  {
    var ask = new TINVArticlePriceInfoCollStruct_V2
    {
      FlxTGLBReturn = new TGLBReturnStruct(),
      FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct_V2>
      {
        new TINVArticlePriceInfoStruct_V2 { FlxArticleName = "BO-0986494524", FlxTARTARTICStruct_V1 = new TARTARTICStruct_V1 { TGLBReturn = new TGLBReturnStruct() }, FlxTGLBReturn = new TGLBReturnStruct(), FlxTINVArticlePriceInfoAlternativesStructColl = new List<TINVArticlePriceInfoCollItemStruct_V2>() }
      }
    };

    TINVArticlePriceInfoStruct_V2 price = client.WIU00_CalculateArticlePricesInclAlternatives_V2(RelUid, "EUR", true, false, "", "", ask).FlxTINVArticlePriceInfoStructColl.Single();

    // The precision argument rounds both values to two decimals before comparing.
    Assert.Equal(45.15, price.FlxCalculatedPrice, 2);
    Assert.Equal("VA-301041", price.FlxTINVArticlePriceInfoAlternativesStructColl.Single().FlxArticleName);
  }

  [Fact]
  public void StockIsLocalCentralAndFromTheSupplier()
  {
    TWMSStockInformationStruct_V2 stock = client.WMS01_GetStockInformationByArticleName_V3(RelUid, "VA-301041");
    // The request uid comes back in the Message of the returned struct, and the supplier query
    // needs it.
    string requestUid = client.EIF00_RequestStockByArticleName_V0(RelUid, new List<string> { "VA-301041" }).Message;
    TEIFStockResultStruct supplier = client.EIF00_GetStockResultByRequestUid_V0(RelUid, requestUid, false);

    // Packs local and central stock into one array so a single assertion checks both, in that
    // order.
    Assert.Equal(new[] { 0.0, 12.0 }, new[] { stock.LocalStock, stock.CentralStock });
    Assert.Equal(12.0, supplier.TEIFStockIdentifierStructColl.Single().TEIFStockInfoStructColl.Single().QuantityInStock);
  }

  [Fact]
  public void DocumentsOfAPeriodAreListedAndFetched()
  {
    // January 2024, given as OLE Automation dates like the other date arguments.
    TRELDOCARCollStruct docs = client.GetDocsByPointerAndPeriod(RelUid + "|0", "RELCOMPA", "CompaId", CompanyId, new DateTime(2024, 1, 1).ToOADate(), new DateTime(2024, 1, 31).ToOADate());
    TRELDOCARStructExt doc = client.GetDocumentByDocGUID(RelUid + "|0", docs.TRELDOCARStructColl.Single().FldDocGUID);

    Assert.Equal("INV-2024-0117", doc.TRELDOCARStruct.FldDocumentKey);
    // The first document bytes, decoded as UTF-8, must begin with the PDF header.
    Assert.StartsWith("%PDF", Encoding.UTF8.GetString(doc.Document));
  }

  [Fact]
  public void CompanyChildrenAndRightsByRelUid()
  {
    TRELCOMPAStruct company = client.GetRELCompaByRelUid(RelUid, RelUid);
    // The company's id from the first call selects whose children are listed.
    TRELRelationInfoStructColl children = client.GetChildrenByRelPointer(RelUid, "RELCOMPA", "CompaId", company.FldId);

    Assert.Equal("Garage Lindqvist", company.FldName);
    Assert.Equal(new[] { "Lindqvist Noord", "Lindqvist Depot" }, children.TRELRelationInfoStructColl_.Select(c => c.Name));
    // The rights come back as an array of shorts and are compared in order.
    Assert.Equal(new short[] { 1, 1, 1, 0, 1, 0, 0, 1 }, client.REL00_GetWiuseRightsByRELUID_V0(RelUid, RelUid));
  }

  [Fact]
  public void BrandsOfTheCompanyAndAnArticleImage()
  {
    TARTTRANSStructColl brands = client.GetWiuseBrandCollByRELPointer(RelUid, RelUid);
    // The image address is built on the test server's own Uri, so the server fetched in the test
    // also serves the image.
    TImageStruct image = client.GetImageFromUri(RelUid, server.Uri + "images/ME-A0123.png");

    Assert.Equal(new[] { "BO", "VA", "ME", "BMW", "AU", "BM", "VW", "YUAS" }, brands.TARTTRANSStructColl_.Select(b => b.FldShortCode));
    // These four bytes open the PNG file signature.
    Assert.Equal(new byte[] { 0x89, (byte)'P', (byte)'N', (byte)'G' }, image.Image.Take(4));
  }

  [Fact]
  public void UnknownRelationReachesTheCallerAsEvoException()
  {
    // The generated client rethrows the declared exception it decodes from the reply, so the
    // server's error surfaces here as an EvoException.
    Assert.Throws<EvoException>(() => client.GetRELCompaByRelUid("{00000000-0000-0000-0000-000000000001}", "{00000000-0000-0000-0000-000000000001}"));
  }
}
