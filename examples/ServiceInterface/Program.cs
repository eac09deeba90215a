// Example: starts the back-end stand-in (stubs/BackEnd) on a free port of 127.0.0.1 and calls it
// through BTRF03ServiceSL.Client over THttpClient + TBinaryProtocol.
// Usage: ServiceInterfaceExample.exe [article [quantity [language]]]
using System;
using System.Collections.Generic;
using System.Linq;
using Thrift.Protocol;
using Thrift.Transport;

internal static class Program
{
  /// <summary>
  /// The same RelUid is passed as request source and as relation uid; the handler's CompanyOf keeps
  /// only the text before the first '|' and matches it, ignoring case, against the RELUid of a
  /// Company in the data file, so an unknown value makes every call raise an EvoException.
  /// </summary>
  private const string RelUid = "{6B1E4C2A-3F0D-4E8B-9C71-2A5D8E0F1B34}";

  private static void Main(string[] args)
  {
    string article = args.Length > 0 ? args[0] : "BO-0986494524";
    // short.Parse throws on text that is not a whole number or lies outside -32768..32767.
    short quantity = args.Length > 1 ? short.Parse(args[1]) : (short)2;
    string language = args.Length > 2 ? args[2] : "en-GB";

    // Both objects are disposed in reverse order when the block ends: the HTTP transport first,
    // then the server.
    using (BackEnd.BackEndServer server = BackEnd.BackEndServer.StartOnFreePort())
    using (THttpClient http = new THttpClient(server.Uri))
    {
      http.Open();
      var client = new BTRF03ServiceSL.Client(new TBinaryProtocol(http));

      TRELCOMPAStruct company = client.GetRELCompaByRelUid(RelUid, RelUid);
      Console.WriteLine("Company {0}: {1}, {2} {3}", company.FldId, company.FldName, company.FldPostalCode, company.FldCityName);
      // The handler always returns eight rights: the listed ones, padded with zeros.
      Console.WriteLine("Rights: " + string.Join(",", client.REL00_GetWiuseRightsByRELUID_V0(RelUid, RelUid)));

      var ask = new TINVArticlePriceInfoCollStruct_V2 { FlxTGLBReturn = new TGLBReturnStruct(), FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct_V2>() };
      ask.FlxTINVArticlePriceInfoStructColl.Add(new TINVArticlePriceInfoStruct_V2 { FlxArticleName = article, FlxTARTARTICStruct_V1 = new TARTARTICStruct_V1 { TGLBReturn = new TGLBReturnStruct() }, FlxTGLBReturn = new TGLBReturnStruct(), FlxTINVArticlePriceInfoAlternativesStructColl = new List<TINVArticlePriceInfoCollItemStruct_V2>() });
      // If "EUR" is not the company's currency, the handler answers with a failure and an empty
      // collection, and [0] throws. With the search flag true, it also adds the alternatives
      // listed for the article in the data file that the empty list here lacks, keeping only known
      // articles.
      TINVArticlePriceInfoStruct_V2 price = client.WIU00_CalculateArticlePricesInclAlternatives_V2(RelUid, "EUR", true, false, "", "", ask).FlxTINVArticlePriceInfoStructColl[0];
      Console.WriteLine("Price of {0} ({1}): gross {2:0.00}, discount {3}%, net {4:0.00}, incl. VAT {5:0.00}; {6} alternative(s): {7}", article, price.FlxTARTARTICStruct_V1.FldDescription1,
        price.FlxGrossPrice, price.FlxDiscount, price.FlxCalculatedPrice, price.FlxCalculatedPriceInclVat, price.FlxTINVArticlePriceInfoAlternativesStructColl.Count,
        string.Join(", ", price.FlxTINVArticlePriceInfoAlternativesStructColl.Select(a => a.FlxArticleName + " " + a.FlxCalculatedPrice.ToString("0.00"))));

      TWMSStockInformationStruct_V2 stock = client.WMS01_GetStockInformationByArticleName_V3(RelUid, article);
      Console.WriteLine("Stock before the order: local {0}, central {1}, delivery {2}", stock.LocalStock, stock.CentralStock, stock.EstimatedDeliveryTime);

      var order = new TORD_ExternalOrdersStruct_V4
      {
        TExternalOrderHeaderStruct = new TExternalOrderHeaderStruct_V4 { Tag = "Example order", Remark = "", OrderDate = DateTime.Now.ToOADate() },
        TExternalOrderTPRPPRPVAStructColl = new TPRPPRPVAStructColl { TGLBReturn = new TGLBReturnStruct(), TPRPPRPVAStructColl_ = new List<TPRPPRPVAStruct>() },
        TExternalOrderDetailsStructColl = new List<TExternalOrderDetailsStruct_V4>
        {
          new TExternalOrderDetailsStruct_V4
          {
            // The handler derives the line's discount as (1 - net / gross) * 100, rounded to two
            // places, and its value as net times quantity: gross 20.00 and net 15.00 give 25%, and
            // quantity 2 gives 30.00.
            Position = 1, ArticleNumber = article, Quantity = quantity, CustomerPurchasePrice = price.FlxCalculatedPrice, EndCustomerGrossPrice = price.FlxGrossPrice,
            Description = price.FlxTARTARTICStruct_V1.FldDescription1, OriginalArticleNumber = "", Comment = "",
            TExternalOrderTPRPPRPVAStructColl = new TPRPPRPVAStructColl { TGLBReturn = new TGLBReturnStruct(), TPRPPRPVAStructColl_ = new List<TPRPPRPVAStruct>() }
          }
        },
        TGLBReturn = new TGLBReturnStruct()
      };
      // The "|0|0" suffix is ignored by the company lookup. On a refusal (no order right, no
      // lines, unknown article, lost promo reservation), the order id stays 0 and the message
      // gives the reason.
      TORD_ExternalOrdersStruct_V4 sent = client.ORD00_SendOrder_V5(RelUid + "|0|0", order);
      Console.WriteLine("Order sent: return code {0}, order id {1}: {2}", sent.TGLBReturn.ReturnCode, sent.TOrderId, sent.TGLBReturn.Message);

      // The range runs in OLE Automation days from today 00:00 to tomorrow 00:00, both inclusive,
      // so the order just sent, stamped with the current time, is listed.
      TORDORDERCollStruct today = client.ORD00_GetOrdersByCustomerAndDateTimeRange_V2(RelUid + "|0", DateTime.Today.ToOADate(), DateTime.Today.AddDays(1).ToOADate());
      foreach (TORDORDERStruct o in today.TORDORDERStructColl)
        Console.WriteLine("Order of today: {0}/{1} \"{2}\" created {3:yyyy-MM-dd HH:mm} in {4}", o.FldCategoryId, o.FldOrderId, o.FldTag, DateTime.FromOADate(o.FldCreatedDt), o.FldCurrencyCd);

      // Stock is now lower by the ordered quantity, taken from local stock first, then from
      // central stock: local 1 and central 5, after ordering 2, give local 0 and central 4.
      stock = client.WMS01_GetStockInformationByArticleName_V3(RelUid, article);
      Console.WriteLine("Stock after the order: local {0}, central {1}", stock.LocalStock, stock.CentralStock);

      // The news is chosen by the first two letters of the language, lowercased, then by the
      // company's language, then English; the result is empty when there is none.
      Console.WriteLine("News ({0}): {1}", language, client.WIU00_GetNews(RelUid, language));
    }
  }
}
