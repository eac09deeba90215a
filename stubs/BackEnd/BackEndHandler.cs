// Stand-in for the back-end server that BTRF03ServiceSL.Client talks to (the maker's server is not in
// the project): the service logic behind BTRF03ServiceSL.Iface. It keeps what it is sent in memory
// (orders, their property values, reservations, VIN searches, stock requests, reported versions)
// and answers from that and from the data file beside it (backend-data.xml). The addresses it
// hands out are below the stand-in's own HTTP and FTP addresses. Operations that nothing in the
// project calls raise an EvoException saying that the stand-in does not serve them.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using ServiceInterface.GlobalStructs;

namespace BackEnd
{
  public partial class BackEndHandler : BTRF03ServiceSL.Iface
  {
    /// <summary>Property id of the promo UID the client puts on a promo order line.</summary>
    private const long PromoUidPropertyId = 300102;
    /// <summary>Text the client looks for when a promo line lost its reservation.</summary>
    private const string ReservationExpired = "Reservation has expired or has been released";

    private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    private readonly XElement data;
    private readonly object gate = new object();
    private readonly List<Order> orders = new List<Order>();
    private readonly Dictionary<string, Reservation> reservations = new Dictionary<string, Reservation>(StringComparer.OrdinalIgnoreCase);
    private readonly Dictionary<Guid, List<string>> stockRequests = new Dictionary<Guid, List<string>>();
    private readonly Uri baseUri, ftpUri;
    private readonly string orderImagesFolder;
    private long nextOrderId = 100001;

    /// <summary>A handler answering from data, handing out addresses below baseUri (HTTP) and ftpUri (the FTP server over orderImagesFolder).</summary>
    public BackEndHandler(XElement data, Uri baseUri, Uri ftpUri, string orderImagesFolder)
    {
      this.data = data;
      this.baseUri = baseUri;
      this.ftpUri = ftpUri;
      this.orderImagesFolder = orderImagesFolder;
    }

    /// <summary>Versions the clients reported, by RELUid.</summary>
    private readonly Dictionary<string, string> Versions = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
    /// <summary>VIN searches registered: RELUid, VIN, platform.</summary>
    private readonly List<string> VinSearches = new List<string>();

    /// <summary>Reads the data file at path, or the one built into this assembly when path is null.</summary>
    public static XElement LoadData(string path)
    {
      if (path != null)
        return XElement.Load(path);
      using (Stream s = typeof(BackEndHandler).Assembly.GetManifestResourceStream("backend-data.xml"))
        return XElement.Load(s);
    }

    private sealed class Order
    {
      public XElement Company;
      public TORDORDERStruct Header;
      public List<TORDORDEDStruct> Lines = new List<TORDORDEDStruct>();
      public List<double> Backorder = new List<double>();
      public List<TPRPPRPVAStruct> Properties = new List<TPRPPRPVAStruct>();
    }

    private sealed class Reservation
    {
      public string Uid, RELUid, ArticleName;
      public short Quantity;
      public DateTime Until;
    }

    // ---- relations and rights ----

    public TRELCOMPAStruct GetRELCompaByRelUid(string pRequestSource, string pRelationUid)
    {
      XElement c = CompanyOf(pRelationUid);
      return new TRELCOMPAStruct
      {
        FldId = L(c, "Id"), FldStateCd = "A", FldLanguageCd = S(c, "LanguageCd"), FldOwnInd = "N", FldName = S(c, "Name"),
        FldDescription = S(c, "Description"), FldComment = "", FldCountryIsoCd = S(c, "CountryIsoCd"), FldState = "",
        FldPostalCode = S(c, "PostalCode"), FldCityName = S(c, "CityName"), FldPostBox = "", FldAddressLine1 = S(c, "AddressLine1"),
        FldAddressLine2 = "", FldAddressLine3 = "", FldRELUid = S(c, "RELUid"), FldVatCountryCd = S(c, "VatCountryCd"),
        FldVatNr = S(c, "VatNr"), FldLegalForm = "", FldIban = "", FldBicSwift = "", FldDomiciliationNr = "", FldDummy200 = "",
        TGLBReturn = Ok("")
      };
    }

    public TRELRelationInfoStructColl GetChildrenByRelPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId)
    {
      XElement c = OwnPointer(pRequestSource, pRELPointerId);
      return new TRELRelationInfoStructColl
      {
        TGLBReturn = Ok(""),
        TRELRelationInfoStructColl_ = c.Elements("Child").Select(ch => new TRELRelationInfoStruct
        {
          TGLBReturn = Ok(""), PointerTableCd = "RELDEPAR", PointerCd = "DeparId", PointerId = L(ch, "Id"), Id = L(ch, "Id"),
          Name = S(ch, "Name"), Description = S(ch, "Description"), AddressLine1 = S(ch, "AddressLine1"), AddressLine2 = "",
          AddressLine3 = "", CityName = S(ch, "CityName"), PostalCode = S(ch, "PostalCode"), PostBox = "", State = "",
          CountryIsoCd = S(ch, "CountryIsoCd"), CountryName = S(ch, "CountryName"), Comment = "", Status = 1,
          VatCode = S(ch, "VatCode"), ExternalEclic = S(ch, "ExternalEclic")
        }).ToList()
      };
    }

    public List<short> REL00_GetWiuseRightsByRELUID_V0(string pRequestSource, string pRELUid)
    {
      return Rights(CompanyOf(pRELUid));
    }

    public long GetWiuseCategoryIdByRELPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCD, long pRELPointerId)
    {
      return L(OwnPointer(pRequestSource, pRELPointerId), "SalesCategoryId");
    }

    // ---- articles and images ----

    public TARTTRANSStructColl GetARTTransCollByType(string pRequestSource, string pType)
    {
      CompanyOf(pRequestSource);
      return Trans(t => string.Equals(S(t, "Type"), pType, StringComparison.OrdinalIgnoreCase));
    }

    public TARTTRANSStructColl GetWiuseBrandCollByRELPointer(string pRequestSource, string pRELUid)
    {
      string[] brands = List(CompanyOf(pRELUid), "Brands");
      return Trans(t => S(t, "Type") == "BRAND" && brands.Contains(S(t, "ShortCode"), StringComparer.OrdinalIgnoreCase));
    }

    public TImageStruct GetImageFromUri(string pRequestSource, string pUri)
    {
      CompanyOf(pRequestSource);
      XElement img = data.Elements("Image").FirstOrDefault(i => string.Equals(Address(S(i, "Uri")), pUri, StringComparison.OrdinalIgnoreCase));
      return img == null
        ? new TImageStruct { TGLBReturnStruct = Fail(-1, "No image at " + pUri), Image = new byte[0] }
        : new TImageStruct { TGLBReturnStruct = Ok(""), Image = Convert.FromBase64String(img.Value.Trim()) };
    }

    public TGLBReturnStruct ART02_RegistrateSearchByVIN(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pVIN, short pSearchPlatform)
    {
      XElement c = OwnPointer(pSource, pRELPointerId);
      string vin = (pVIN ?? "").Trim().ToUpperInvariant();
      if (vin.Length != 17 || !vin.All(ch => char.IsLetterOrDigit(ch) && ch != 'I' && ch != 'O' && ch != 'Q'))
        return Fail(-1, "Not a VIN: " + pVIN);
      lock (gate)
      {
        VinSearches.Add(S(c, "RELUid") + "|" + vin + "|" + pSearchPlatform);
        return Ok("Search " + VinSearches.Count + " registered for " + vin);
      }
    }

    // ---- pricing ----

    public string INV00_GetCustomerCurrencyByRELUid_V0(string pRequestSource)
    {
      return S(CompanyOf(pRequestSource), "Currency");
    }

    public TINVArticlePriceInfoCollStruct_V2 WIU00_CalculateArticlePricesInclAlternatives_V2(string pSource, string pCurrency, bool pSearchForAlternatives, bool pIsAlphaScaleOrder, string pCountry, string pLanguage, TINVArticlePriceInfoCollStruct_V2 pTINVArticlePriceInfoCollStruct_V2)
    {
      XElement c = CompanyOf(pSource);
      if (!string.Equals(pCurrency, S(c, "Currency"), StringComparison.OrdinalIgnoreCase))
        return new TINVArticlePriceInfoCollStruct_V2 { FlxAlternativesRequestUid = "", FlxTGLBReturn = Fail(-1, "Prices are kept in " + S(c, "Currency") + ", not in " + pCurrency), FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct_V2>() };
      var reply = new TINVArticlePriceInfoCollStruct_V2 { FlxAlternativesRequestUid = Guid.NewGuid().ToString("B"), FlxTGLBReturn = Ok(""), FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct_V2>() };
      foreach (TINVArticlePriceInfoStruct_V2 asked in pTINVArticlePriceInfoCollStruct_V2.FlxTINVArticlePriceInfoStructColl ?? new List<TINVArticlePriceInfoStruct_V2>())
      {
        // Each line and each alternative the client lists goes back with the promo code it was sent (the
        // client matches the answer by it); a search adds the article's alternatives the client lacks.
        TINVArticlePriceInfoStruct_V2 p = PriceOf(asked.FlxArticleName, asked.FlxPromoCode, c);
        List<TINVArticlePriceInfoCollItemStruct_V2> listed = asked.FlxTINVArticlePriceInfoAlternativesStructColl ?? new List<TINVArticlePriceInfoCollItemStruct_V2>();
        IEnumerable<TINVArticlePriceInfoStruct_V2> alternatives = listed.Select(q => PriceOf(q.FlxArticleName, q.FlxPromoCode, c));
        if (pSearchForAlternatives)
          alternatives = alternatives.Concat(List(Article(asked.FlxArticleName), "Alternatives").Where(n => !listed.Any(q => Key(q.FlxArticleName) == Key(n))).Select(n => PriceOf(n, "", c)));
        p.FlxTINVArticlePriceInfoAlternativesStructColl = alternatives.Where(q => q.FlxIsCalculated).Select(Alternative).ToList();
        reply.FlxTINVArticlePriceInfoStructColl.Add(p);
      }
      return reply;
    }

    // ---- stock ----

    public TWMSStockInformationStruct_V2 WMS01_GetStockInformationByArticleName_V3(string pSource, string pArticleName)
    {
      CompanyOf(pSource);
      XElement a = Article(pArticleName);
      if (a == null)
        return new TWMSStockInformationStruct_V2 { ArticleName = pArticleName, EstimatedDeliveryTime = "", TGLBReturn = Fail(-1, "Unknown article " + pArticleName) };
      double local, central;
      Stock(a, out local, out central);
      return new TWMSStockInformationStruct_V2
      {
        ArticleName = S(a, "Name"), LocalStock = local, CentralStock = central, CheckedWithSupplier = false,
        EstimatedDeliveryTime = local + central > 0 ? S(a, "DeliveryTime") : "", TGLBReturn = Ok("")
      };
    }

    public TGLBReturnStruct EIF00_RequestStockByArticleName_V0(string pRELUid, List<string> pArticleNameArray)
    {
      CompanyOf(pRELUid);
      if (pArticleNameArray == null || pArticleNameArray.Count == 0)
        return Fail(-1, "No articles to request");
      Guid uid = Guid.NewGuid();
      lock (gate)
        stockRequests[uid] = pArticleNameArray.ToList();
      return Ok(uid.ToString("B"));
    }

    public TEIFStockResultStruct EIF00_GetStockResultByRequestUid_V0(string pRELUid, string pRequestUid, bool pSummarize)
    {
      CompanyOf(pRELUid);
      List<string> names = null;
      Guid uid;
      lock (gate)
        if (!Guid.TryParse(pRequestUid, out uid) || !stockRequests.TryGetValue(uid, out names))
          return new TEIFStockResultStruct { TGLBReturnStruct = Fail(-1, "Unknown stock request " + pRequestUid), TEIFStockIdentifierStructColl = new List<TEIFStockIdentifierStruct>() };
      return new TEIFStockResultStruct
      {
        TGLBReturnStruct = Ok(""),
        TEIFStockIdentifierStructColl = names.Select(n =>
        {
          XElement a = Article(n);
          // 2: finished, with the supplier's (central) stock; 9: request error, the supplier does not know the article.
          return new TEIFStockIdentifierStruct
          {
            TStockRequestIdentifier = n, TEIFStockCallState = a == null ? 9 : 2,
            TEIFStockInfoStructColl = a == null ? new List<TEIFStockInfoStruct>() : new List<TEIFStockInfoStruct> { new TEIFStockInfoStruct { QuantityInStock = D(a, "CentralStock") } }
          };
        }).ToList()
      };
    }

    // ---- promotions: reservations ----

    public TWMSPPReservedStruct WIU00_PPSetReservedArticle_V0(string pUnitUid, string pPromoUID, string pArticleName, short pReservedQuantity)
    {
      XElement c = CompanyOf(pUnitUid);
      XElement a = Article(pArticleName);
      var reply = new TWMSPPReservedStruct { UID = pPromoUID ?? "", ArticleName = pArticleName ?? "", TGLBReturn = Ok("") };
      if (Rights(c)[7] != 1)
        reply.TGLBReturn = Fail(-1, "Promotions are not enabled for " + S(c, "Name"));
      else if (a == null || D(a, "PromoPrice") <= 0)
        reply.TGLBReturn = Fail(-1, "No promotion on " + pArticleName);
      if (reply.TGLBReturn.ReturnCode != 0)
        return reply;
      lock (gate)
      {
        Guid asked;
        string uid = Guid.TryParse(pPromoUID, out asked) && asked != Guid.Empty && reservations.ContainsKey(asked.ToString("B")) ? asked.ToString("B") : Guid.NewGuid().ToString("B");
        double free = Math.Max(0, D(a, "PromoMaxQuantity") - Reserved(S(a, "Name"), uid));
        short granted = (short)Math.Min(Math.Max((int)pReservedQuantity, 0), (int)free);
        reply.UID = uid;
        reply.ArticleName = S(a, "Name");
        reply.PromoMaxQuantity = free - granted;
        reply.PromoPrice = D(a, "PromoPrice");
        reply.ReservedQuantity = granted;
        reply.ReservedDurationLeft = granted > 0 ? (int)D(a, "PromoSeconds") : 0;
        // A sold-out promotion reserves nothing (code 0): the client then bills the whole quantity at the normal price.
        if (granted > 0)
          reservations[uid] = new Reservation { Uid = uid, RELUid = S(c, "RELUid"), ArticleName = S(a, "Name"), Quantity = granted, Until = DateTime.Now.AddSeconds(D(a, "PromoSeconds")) };
        else
          reservations.Remove(uid);
      }
      return reply;
    }

    public TGLBReturnStruct WIU00_PPSetReleaseReserved_V0(string pUnitUid, string pPromoUID)
    {
      XElement c = CompanyOf(pUnitUid);
      Guid uid;
      lock (gate)
      {
        Reservation r;
        if (!Guid.TryParse(pPromoUID, out uid) || !reservations.TryGetValue(uid.ToString("B"), out r) || r.RELUid != S(c, "RELUid"))
          return Fail(-1, "No reservation " + pPromoUID);
        reservations.Remove(r.Uid);
        return Ok("Released " + r.Quantity + " x " + r.ArticleName);
      }
    }

    // ---- orders ----

    public TORD_ExternalOrdersStruct_V4 ORD00_SendOrder_V5(string pRequestSource, TORD_ExternalOrdersStruct_V4 pTORDORDERStruct)
    {
      XElement c = CompanyOf(pRequestSource);
      TORD_ExternalOrdersStruct_V4 o = pTORDORDERStruct;
      List<TExternalOrderDetailsStruct_V4> details = o.TExternalOrderDetailsStructColl ?? new List<TExternalOrderDetailsStruct_V4>();
      o.TOrderId = 0;
      lock (gate)
      {
        o.TGLBReturn = Rights(c)[0] != 1 ? Fail(-1, S(c, "Name") + " may not order")
          : details.Count == 0 ? Fail(-1, "The order has no lines")
          : details.Where(d => Article(BaseName(d.ArticleNumber)) == null).Select(d => Fail(-1, "Unknown article " + d.ArticleNumber)).FirstOrDefault()
          ?? details.Where(d => !PromoHeld(d, S(c, "RELUid"))).Select(d => Fail(-1, ReservationExpired + ": " + d.ArticleNumber)).FirstOrDefault()
          ?? Ok("");
        if (o.TGLBReturn.ReturnCode != 0)
          return o;
        TExternalOrderHeaderStruct_V4 h = o.TExternalOrderHeaderStruct ?? new TExternalOrderHeaderStruct_V4();
        var order = new Order { Company = c };
        long id = nextOrderId++;
        order.Header = new TORDORDERStruct
        {
          FldCategoryId = L(c, "SalesCategoryId"), FldOrderId = id, FldUniqueId = id, FldTag = h.Tag ?? "",
          FldTBL_ORDSTATE = 1, FldCreatedDt = DateTime.Now.ToOADate(), FldCustRELPointerTable = "RELCOMPA", FldCustRELPointerCd = "CompaId",
          FldCustRELPointerId = L(c, "Id"), FldDelvRELPointerTable = h.DeliveryRELPointerTable ?? "RELCOMPA",
          FldDelvRELPointerCd = h.DeliveryRELPointerCd ?? "CompaId", FldDelvRELPointerId = h.DeliveryRELPointerId != 0 ? h.DeliveryRELPointerId : L(c, "Id"),
          FldSupplRELPointerTable = "", FldSupplRELPointerCd = "", FldCurrencyCd = S(c, "Currency"), FldRemark = h.Remark ?? "", FldDummy87 = "",
          TGLBReturn = Ok("")
        };
        order.Properties.AddRange(Props(o.TExternalOrderTPRPPRPVAStructColl));
        foreach (TExternalOrderDetailsStruct_V4 d in details)
        {
          XElement a = Article(BaseName(d.ArticleNumber));
          double local, central;
          Stock(a, out local, out central);
          double vat = D(a, "Vat"), net = d.CustomerPurchasePrice * d.Quantity;
          order.Lines.Add(new TORDORDEDStruct
          {
            FldCategoryId = order.Header.FldCategoryId, FldOrderId = order.Header.FldOrderId, FldOrderLine = order.Lines.Count + 1,
            FldUniqueId = order.Header.FldOrderId * 1000 + order.Lines.Count + 1, FldTBL_ORDSTATE = 1, FldArticleName = S(a, "Name") + (d.ArticleNumber.EndsWith("*S") ? "*S" : ""),
            FldArticleDescription = d.Description ?? "", FldQuantityOrdered = d.Quantity, FldNetPrice = d.CustomerPurchasePrice,
            FldGrossPrice = d.EndCustomerGrossPrice, FldCalcPrice = d.CustomerPurchasePrice, FldCommittedPrice = d.CustomerPurchasePrice,
            FldDiscount = d.EndCustomerGrossPrice > 0 ? Math.Round((1 - d.CustomerPurchasePrice / d.EndCustomerGrossPrice) * 100, 2) : 0,
            FldRestValue = net, FldVat = vat, FldVatValue = Math.Round(net * vat / 100, 2), FldComment = d.Comment ?? "", FldDummy100 = "",
            TGLBReturn = Ok("")
          });
          order.Backorder.Add(d.ArticleNumber.EndsWith("*S") ? 0 : Math.Max(0, d.Quantity - local - central));
          foreach (TPRPPRPVAStruct p in Props(d.TExternalOrderTPRPPRPVAStructColl))
          {
            if (p.FldPRPPR_ID == PromoUidPropertyId)
              reservations.Remove(Guid.Parse(p.FldValue).ToString("B"));
            order.Properties.Add(p);
          }
        }
        orders.Add(order);
        o.TOrderId = order.Header.FldOrderId;
        o.TGLBReturn = Ok("Order " + o.TOrderId + " received with " + order.Lines.Count + " lines");
      }
      return o;
    }

    public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndDateTimeRange_V2(string pRequestSource, double pStartDate, double pEndDate)
    {
      XElement c = CompanyOf(pRequestSource);
      return Orders(o => o.Company == c && o.Header.FldCreatedDt >= pStartDate && o.Header.FldCreatedDt <= pEndDate);
    }

    public TORDORDERCollStruct ORD00_GetOrdersByTPRPPRPVAStruct(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, TPRPPRPVAStruct pTPRPPRPVAStruct)
    {
      XElement c = OwnPointer(pRequestSource, pRELPointerId);
      return Orders(o => o.Company == c && o.Properties.Any(p => p.FldPRPPR_ID == pTPRPPRPVAStruct.FldPRPPR_ID
        && string.Equals(p.FldValue, pTPRPPRPVAStruct.FldValue, StringComparison.OrdinalIgnoreCase) && p.FldLongValue == pTPRPPRPVAStruct.FldLongValue));
    }

    public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndArticleName(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pArticleName)
    {
      XElement c = OwnPointer(pRequestSource, pRELPointerId);
      return Orders(o => o.Company == c && o.Lines.Any(l => string.Equals(l.FldArticleName, pArticleName, StringComparison.OrdinalIgnoreCase)));
    }

    public TORDORDERInfoStructExt ORD00_GetCompleteOrderAndDetailInformation(string pSource, long pOrderCategoryId, long pOrderId)
    {
      Order o = FindOrder(pSource, pOrderCategoryId, pOrderId);
      if (o == null)
        return new TORDORDERInfoStructExt { TGLBReturn = Fail(-1, "No order " + pOrderCategoryId + "/" + pOrderId), TORDORDEDCollStruct = new List<TORDORDEDStructExt>() };
      return new TORDORDERInfoStructExt
      {
        TGLBReturn = Ok(""),
        TORDORDEDCollStruct = o.Lines.Select(l =>
        {
          XElement a = Article(BaseName(l.FldArticleName));
          return new TORDORDEDStructExt
          {
            TORDORDEDStruct = l, HasCommittedPrice = true, HasNotCommittedPrice = false, HasBrutoPrice = l.FldGrossPrice > 0, HasNotBrutoPrice = l.FldGrossPrice <= 0,
            TARTArtic = new TARTARTICStruct
            {
              FldId = L(a, "Id"), FldName = l.FldArticleName, FldDescription1 = S(a, "Description1"), FldDescription2 = S(a, "Description2"),
              FldDescription3 = S(a, "Description3"), FldStateCd = "A", FldDimCd = "PCE", FldBarcode = "", FldDummy192 = "", TGLBReturn = Ok("")
            }
          };
        }).ToList()
      };
    }

    public TORDORDEDCustomerStatusStruct ORD00_GetOrderLineStatusForCustomer(string pSource, long pOrderCategoryId, long pOrderId, long pOrderlineId)
    {
      Order o = FindOrder(pSource, pOrderCategoryId, pOrderId);
      int i = o == null ? -1 : o.Lines.FindIndex(l => l.FldOrderLine == pOrderlineId);
      if (i < 0)
        return new TORDORDEDCustomerStatusStruct { TGLBReturn = Fail(-1, "No order line " + pOrderId + "/" + pOrderlineId), TORDORDEDStruct = new TORDORDEDStruct { TGLBReturn = Ok("") } };
      TORDORDEDStruct line = o.Lines[i];
      return new TORDORDEDCustomerStatusStruct
      {
        TGLBReturn = Ok(""), TORDORDEDStruct = line, QuantityShipped = line.FldQuantityDelivered, QuantityBackorder = o.Backorder[i],
        QuantityInHandling = line.FldQuantityOrdered - line.FldQuantityDelivered - o.Backorder[i]
      };
    }

    // ---- documents ----

    public TRELDOCARCollStruct GetDocsByPointerAndPeriod(string pRequestSource, string pPointerTable, string pPointerCD, long pPointerId, double pBeginDate, double pEndDate)
    {
      XElement c = OwnPointer(pRequestSource, pPointerId);
      return new TRELDOCARCollStruct
      {
        TGLBReturn = Ok(""),
        TRELDOCARStructColl = data.Elements("Document").Where(d => L(d, "CompanyId") == L(c, "Id") && Date(d) >= pBeginDate && Date(d) <= pEndDate).Select(Doc).ToList()
      };
    }

    public TRELDOCARStructExt GetDocumentByDocGUID(string pRequestSource, string pDocGUID)
    {
      XElement c = CompanyOf(pRequestSource);
      XElement d = data.Elements("Document").FirstOrDefault(x => string.Equals(S(x, "DocGUID"), pDocGUID, StringComparison.OrdinalIgnoreCase) && L(x, "CompanyId") == L(c, "Id"));
      if (d == null)
        throw new EvoException("No document " + pDocGUID + " for " + S(c, "Name"));
      return new TRELDOCARStructExt { TRELDOCARStruct = Doc(d), Document = Pdf(d.Value.Trim().Split('\n').Select(l => l.Trim())) };
    }

    // ---- price lists ----

    public TINVPricelistEndpointCollStruct INV00_GetPricelistEnpointCollByRELUid_V0(string pRequestSource)
    {
      XElement c = CompanyOf(pRequestSource);
      if (Rights(c)[4] != 1)
        return new TINVPricelistEndpointCollStruct { FlxTGLBReturn = Fail(-1, S(c, "Name") + " may not download price lists"), FlxTINVPricelistEndpointStructColl = new List<TINVPricelistEndpointStruct>() };
      return new TINVPricelistEndpointCollStruct
      {
        FlxTGLBReturn = Ok(""),
        FlxTINVPricelistEndpointStructColl = c.Elements("PricelistEndpoint").Select(e => new TINVPricelistEndpointStruct { FlxEndpointId = L(e, "Id"), FlxEndpoint = Address(S(e, "Endpoint")), FlxBrandCollObs = List(e, "Brands").ToList() }).ToList()
      };
    }

    public TGLBReturnStruct WIU00_GetEndpointForDownloads_V0(string pRequestSource)
    {
      return Ok(Address("downloads/" + S(CompanyOf(pRequestSource), "Id") + "/"));
    }

    // ---- client version, news, pages ----

    public TGLBReturnStruct WIU00_SetCurrentWiuseVersionForRELCompa(string pRequestSource, string pTCurrentVersion)
    {
      XElement c = CompanyOf(pRequestSource);
      Version v;
      if (!Version.TryParse(pTCurrentVersion, out v))
        return Fail(-1, "Not a version: " + pTCurrentVersion);
      lock (gate)
      {
        string before;
        Versions.TryGetValue(S(c, "RELUid"), out before);
        Versions[S(c, "RELUid")] = v.ToString();
        return Ok(before == null ? "Version " + v + " recorded for " + S(c, "Name") : "Version " + before + " -> " + v + " recorded for " + S(c, "Name"));
      }
    }

    public string WIU00_GetNews(string pRequestSource, string pLanguage)
    {
      return ByLanguage("News", CompanyOf(pRequestSource), pLanguage);
    }

    public string WIU00_GetBatteriesWebPageSource_V1(string pRequestSource, string pLanguage)
    {
      return ByLanguage("BatteriesPage", CompanyOf(pRequestSource), pLanguage);
    }

    public string WIU00_GetFtpPathForOrderImages(string pRequestSource)
    {
      string id = S(CompanyOf(pRequestSource), "Id");
      Directory.CreateDirectory(Path.Combine(orderImagesFolder, id));
      return new Uri(ftpUri, id + "/").AbsoluteUri;
    }

    // ---- operations nothing in the project calls ----

    public List<short> GetWiuseParamsByRELPointer(string a, string b, string c, long d) { throw NotServed("GetWiuseParamsByRELPointer"); }
    public TWMSStockInformationStruct_V2 WMS01_GetStockInformationByArticleName_V2(string a, string b, long c) { throw NotServed("WMS01_GetStockInformationByArticleName_V2"); }
    public TORD_ExternalOrdersStruct_V4 ORD00_SendOrder_V4(string a, TORD_ExternalOrdersStruct_V4 b) { throw NotServed("ORD00_SendOrder_V4"); }
    public TINVArticlePriceInfoCollStruct INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(string a, long b, long c, string d, bool e, bool f, string g, string h, TINVArticlePriceInfoCollStruct i) { throw NotServed("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2"); }
    public TGLBReturnStruct WIU00_CreateRELDepar_V0(string a, TRELDEPARStruct b) { throw NotServed("WIU00_CreateRELDepar_V0"); }
    public TGLBReturnStruct WIU00_UpdateRELDeparStateCd_V0(string a, string b, long c) { throw NotServed("WIU00_UpdateRELDeparStateCd_V0"); }
    public TRELDEPARStructColl WIU00_GetDeliveryAddressesByRELUid_V0(string a) { throw NotServed("WIU00_GetDeliveryAddressesByRELUid_V0"); }
    public TWIUKeyPerformanceIndexesStruct WIU00_GetKeyPerformanceIndexes_V0(string a) { throw NotServed("WIU00_GetKeyPerformanceIndexes_V0"); }
    public TWMSRETRSCollStruct GetWMSRETRSCollForCustomer(string a, string b, long c) { throw NotServed("GetWMSRETRSCollForCustomer"); }
    public TWMSReturnInfoCollStruct GetUNIASInformationForCustomer(string a, string b) { throw NotServed("GetUNIASInformationForCustomer"); }
    public TWMSRETRSCollStruct GetWMSRETRSCollOfLanguageCd(string a) { throw NotServed("GetWMSRETRSCollOfLanguageCd"); }
    public TEIFStockStatisticsStruct EIF00_GetStockStatistics_V0() { throw NotServed("EIF00_GetStockStatistics_V0"); }
    public TARTARTICStructColl ART02_GetARTArticCollObsByNameFromRepository(string a, short b, string c) { throw NotServed("ART02_GetARTArticCollObsByNameFromRepository"); }
    public TINVRELCPStruct INV00_GetINVPriceGroupByRelAndCat(string a, string b, string c, long d, long e) { throw NotServed("INV00_GetINVPriceGroupByRelAndCat"); }
    public TGLBReturnStruct INV00_AssignRelationToPriceGroup_V1(string a, string b, string c, long d, long e, string f) { throw NotServed("INV00_AssignRelationToPriceGroup_V1"); }
    public TBINVPricingGroupInfoSLTCollStruct_V1 CalculateArticlePricesFromListOfArticles_V1(string a, string b, string c, long d, long e, long f, string g, TBINVPricingGroupInfoSLTCollStruct_V1 h) { throw NotServed("CalculateArticlePricesFromListOfArticles_V1"); }
    public TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 GetAlternativePriceCollByOriginalArticleName_V3(string a, string b, string c, string d, long e, long f, long g, string h, string i, string j) { throw NotServed("GetAlternativePriceCollByOriginalArticleName_V3"); }
    public TORDLINHDCollStruct ORD00_GetKeepOrCancels_V0(string a) { throw NotServed("ORD00_GetKeepOrCancels_V0"); }
    public TGLBReturnStruct ORD00_KeepOrCancelOrderLine_V0(string a, string b, TORDLINHDStruct c) { throw NotServed("ORD00_KeepOrCancelOrderLine_V0"); }
    public TORD_ExternalOrdersStruct_V3 ORD00_SendOrder_V3(string a, TORD_ExternalOrdersStruct_V3 b) { throw NotServed("ORD00_SendOrder_V3"); }
    public TGLBReturnStruct ORD00_UpdateOrderStatus_V1(string a, long b, long c, string d, long e) { throw NotServed("ORD00_UpdateOrderStatus_V1"); }
    public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndDateTimeRange(string a, string b, string c, long d, double e, double f) { throw NotServed("ORD00_GetOrdersByCustomerAndDateTimeRange"); }
    public TORDORDERInfoStructExt_V2 ORD00_GetCompleteOrderAndDetailInformation_V2(string a, long b, long c) { throw NotServed("ORD00_GetCompleteOrderAndDetailInformation_V2"); }
    public TRELSearchCollStruct REL00_SearchForRelation_V1(short a, long b, string c, string d, long e, string f, int g) { throw NotServed("REL00_SearchForRelation_V1"); }
    public TRELCOMPAStruct_V1 GetCompanyOfPRPRelationUId_V1(string a) { throw NotServed("GetCompanyOfPRPRelationUId_V1"); }
    public string GetRELResouEndpointByRelationGuid(string a, string b, string c) { throw NotServed("GetRELResouEndpointByRelationGuid"); }
    public TRELCOMPAStruct GetCompanyOfPRPRelationUId(string a) { throw NotServed("GetCompanyOfPRPRelationUId"); }
    public TGLBReturnStruct AddRetourReasonWithExtraInfo(string a, string b, string c, short d, byte[] e, byte[] f, string g) { throw NotServed("AddRetourReasonWithExtraInfo"); }
    public TWMSRETRNStructCollExt GetRetourCollOfCustomer(string a, string b, long c, double d) { throw NotServed("GetRetourCollOfCustomer"); }
    public TGLBReturnStruct ORD00_UpdateOrderPropertyValues_V0(string a, long b, long c, TPRPPRPVAStructColl d) { throw NotServed("ORD00_UpdateOrderPropertyValues_V0"); }
    public TINVCustomerPricelistParamStruct INV00_GetPricelistParametersByRELUid_V0(string a, string b) { throw NotServed("INV00_GetPricelistParametersByRELUid_V0"); }
    public TGLBReturnStruct REL00_UpdateAccount_V1(TRELCOMPAStruct_V1 a, TRELDEPARStruct b, TRELEMPLOStruct c, TRELCONTAStructColl d, string e, string f) { throw NotServed("REL00_UpdateAccount_V1"); }
    public TRELInfoStruct REL00_GetAccount_V1(long a) { throw NotServed("REL00_GetAccount_V1"); }
    public TRELTokenStruct REL00_SetTokenForAccount_V1(string a) { throw NotServed("REL00_SetTokenForAccount_V1"); }
    public TRELTokenStruct REL00_UpdatePasswordByToken_V1(string a, string b, string c, string d) { throw NotServed("REL00_UpdatePasswordByToken_V1"); }
    public TRELInfoStruct REL00_CreateAccount_V1(TRELCOMPAStruct_V1 a, TRELDEPARStruct b, TRELEMPLOStruct c, TRELCONTAStructColl d, string e, string f) { throw NotServed("REL00_CreateAccount_V1"); }
    public TRELTokenStruct REL00_GetTokenForAccount_V1(string a) { throw NotServed("REL00_GetTokenForAccount_V1"); }
    public TGLBReturnStruct REL00_ActivateAccount_V1(string a, string b) { throw NotServed("REL00_ActivateAccount_V1"); }
    public TRELInfoStruct REL00_LogInAccount_V1(string a, string b) { throw NotServed("REL00_LogInAccount_V1"); }
    public TORD_LicenseRequestStruct RequestLicense(string a, string b, string c, string d, string e, string f, string g) { throw NotServed("RequestLicense"); }
    public TGLBReturnStruct WIU00_RegisterWIUCompa_V0(TWIUCompaStruct a, bool b) { throw NotServed("WIU00_RegisterWIUCompa_V0"); }
    public TGLBReturnStruct WIU00_UnregisterWIUCompa_V0(string a, string b) { throw NotServed("WIU00_UnregisterWIUCompa_V0"); }
    public TWIUCompaCollStruct WIU00_GetWIUCompaCollObsByEmail_V0(string a) { throw NotServed("WIU00_GetWIUCompaCollObsByEmail_V0"); }

    private static EvoException NotServed(string operation)
    {
      return new EvoException("The back-end stand-in does not serve " + operation + ": nothing in the project calls it");
    }

    // ---- helpers ----

    private static TGLBReturnStruct Ok(string message) { return new TGLBReturnStruct { ReturnCode = 0, Message = message }; }
    private static TGLBReturnStruct Fail(short code, string message) { return new TGLBReturnStruct { ReturnCode = code, Message = message }; }
    private static string S(XElement e, string name) { return (string)e?.Attribute(name) ?? ""; }
    private static double D(XElement e, string name) { string s = S(e, name); return s == "" ? 0 : double.Parse(s, Inv); }
    private static long L(XElement e, string name) { return (long)D(e, name); }
    private static string[] List(XElement e, string name) { return S(e, name).Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries); }
    private static double Date(XElement e) { return DateTime.ParseExact(S(e, "Date"), "yyyy-MM-dd", Inv).ToOADate(); }
    private string Address(string relative) { return new Uri(baseUri, relative).AbsoluteUri; }
    private static string BaseName(string articleNumber) { return articleNumber != null && articleNumber.EndsWith("*S") ? articleNumber.Substring(0, articleNumber.Length - 2) : articleNumber; }
    private static string Key(string name) { return new string((name ?? "").Where(char.IsLetterOrDigit).Select(char.ToUpperInvariant).ToArray()); }

    /// <summary>The company a request source ("RELUid" or "RELUid|flag|...") names; an unknown one raises EvoException.</summary>
    private XElement CompanyOf(string requestSource)
    {
      string relUid = (requestSource ?? "").Split('|')[0];
      lock (gate)
      {
        XElement c = data.Elements("Company").FirstOrDefault(x => string.Equals(S(x, "RELUid"), relUid, StringComparison.OrdinalIgnoreCase));
        if (c == null)
          throw new EvoException("Unknown relation " + relUid);
        return c;
      }
    }

    /// <summary>The source's company, when the pointer id is that company's own id.</summary>
    private XElement OwnPointer(string requestSource, long pointerId)
    {
      XElement c = CompanyOf(requestSource);
      if (L(c, "Id") != pointerId)
        throw new EvoException("Relation " + pointerId + " is not " + S(c, "Name"));
      return c;
    }

    private static List<short> Rights(XElement c)
    {
      return List(c, "Rights").Select(r => short.Parse(r, Inv)).Concat(Enumerable.Repeat((short)0, 8)).Take(8).ToList();
    }

    /// <summary>An article by name, ignoring case and separators.</summary>
    private XElement Article(string name)
    {
      return data.Elements("Article").FirstOrDefault(a => Key(S(a, "Name")) == Key(name));
    }

    private TARTTRANSStructColl Trans(Func<XElement, bool> which)
    {
      return new TARTTRANSStructColl
      {
        TGLBReturn = Ok(""),
        TARTTRANSStructColl_ = data.Elements("Trans").Where(which).Select(t => new TARTTRANSStruct
        {
          FldType = S(t, "Type"), FldStateCd = 1, FldCode = S(t, "Code"), FldShortCode = S(t, "ShortCode"), FldIntCompCode = S(t, "IntCompCode"),
          FldIsAlter = S(t, "IsAlter") == "" ? "N" : S(t, "IsAlter"), FldDummy10 = "", TGLBReturn = Ok("")
        }).ToList()
      };
    }

    /// <summary>Quantity of an article on promo reservations that have not run out, other than the one named.</summary>
    private double Reserved(string article, string exceptUid)
    {
      foreach (string gone in reservations.Values.Where(r => r.Until < DateTime.Now).Select(r => r.Uid).ToList())
        reservations.Remove(gone);
      return reservations.Values.Where(r => r.ArticleName == article && r.Uid != exceptUid).Sum(r => (double)r.Quantity);
    }

    /// <summary>True unless the line names a promo reservation that is gone, expired, someone else's or too small.</summary>
    private bool PromoHeld(TExternalOrderDetailsStruct_V4 d, string relUid)
    {
      TPRPPRPVAStruct promo = Props(d.TExternalOrderTPRPPRPVAStructColl).FirstOrDefault(p => p.FldPRPPR_ID == PromoUidPropertyId);
      if (promo == null)
        return true;
      Guid uid;
      Reservation r;
      return Guid.TryParse(promo.FldValue, out uid) && reservations.TryGetValue(uid.ToString("B"), out r)
        && r.RELUid == relUid && r.Until >= DateTime.Now && r.Quantity >= d.Quantity;
    }

    private static IEnumerable<TPRPPRPVAStruct> Props(TPRPPRPVAStructColl coll)
    {
      return coll?.TPRPPRPVAStructColl_ ?? Enumerable.Empty<TPRPPRPVAStruct>();
    }

    /// <summary>Stock of the data file less what the orders received took, first from local stock, then central.</summary>
    private void Stock(XElement a, out double local, out double central)
    {
      string name = S(a, "Name");
      double taken;
      lock (gate)
        taken = orders.SelectMany(o => o.Lines).Where(l => Key(l.FldArticleName) == Key(name)).Sum(l => l.FldQuantityOrdered);
      local = Math.Max(0, D(a, "LocalStock") - taken);
      central = Math.Max(0, D(a, "CentralStock") - Math.Max(0, taken - D(a, "LocalStock")));
    }

    /// <summary>Prices of the asked article for the company: gross, discount, calculated (gross less discount), with VAT; promo when enabled.</summary>
    private TINVArticlePriceInfoStruct_V2 PriceOf(string asked, string promoCode, XElement c)
    {
      XElement a = Article(asked);
      var p = new TINVArticlePriceInfoStruct_V2
      {
        FlxArticleName = asked, FlxImageUri = a == null || S(a, "ImageUri") == "" ? "" : Address(S(a, "ImageUri")), FlxPromoCode = promoCode ?? "", FlxTGLBReturn = a == null ? Fail(-1, "Unknown article " + asked) : Ok(""),
        FlxTINVArticlePriceInfoAlternativesStructColl = new List<TINVArticlePriceInfoCollItemStruct_V2>(),
        FlxTARTARTICStruct_V1 = new TARTARTICStruct_V1
        {
          FldId = L(a, "Id"), FldName = S(a, "Name"), FldDescription1 = S(a, "Description1"), FldDescription2 = S(a, "Description2"), FldDescription3 = S(a, "Description3"),
          FldStateCd = a == null ? "" : "A", FldDimCd = "PCE", FldBarcode = "", FldDummy184 = "", TGLBReturn = Ok("")
        }
      };
      if (a == null)
        return p;
      double vat = 1 + D(a, "Vat") / 100;
      p.FlxIsCalculated = true;
      p.FlxGrossPrice = D(a, "GrossPrice");
      p.FlxDiscount = D(a, "Discount");
      p.FlxCalculatedPrice = Math.Round(p.FlxGrossPrice * (1 - p.FlxDiscount / 100), 2);
      p.FlxGrossPriceInclVat = Math.Round(p.FlxGrossPrice * vat, 2);
      p.FlxCalculatedPriceInclVat = Math.Round(p.FlxCalculatedPrice * vat, 2);
      p.FlxScrapValue = D(a, "ScrapValue");
      p.FlxScrapValueInclVat = Math.Round(p.FlxScrapValue * vat, 2);
      p.FlxMinimumOrderQuantity = Math.Max(1, D(a, "MinimumOrderQuantity"));
      p.FlxMultiply = S(a, "Multiply") == "true";
      if (Rights(c)[7] == 1 && D(a, "PromoPrice") > 0)
        lock (gate)
        {
          p.FlxPromoPrice = D(a, "PromoPrice");
          p.FlxPromoPriceInclVat = Math.Round(p.FlxPromoPrice * vat, 2);
          p.FlxPromoMaxQuantity = Math.Max(0, D(a, "PromoMaxQuantity") - Reserved(S(a, "Name"), null));
          p.FlxPromoDurationLeft = (int)D(a, "PromoSeconds");
        }
      return p;
    }

    private static TINVArticlePriceInfoCollItemStruct_V2 Alternative(TINVArticlePriceInfoStruct_V2 q)
    {
      return new TINVArticlePriceInfoCollItemStruct_V2
      {
        FlxArticleName = q.FlxArticleName, FlxCalculatedPrice = q.FlxCalculatedPrice, FlxCalculatedPriceInclVat = q.FlxCalculatedPriceInclVat,
        FlxDiscount = q.FlxDiscount, FlxGrossPrice = q.FlxGrossPrice, FlxGrossPriceInclVat = q.FlxGrossPriceInclVat, FlxImageUri = q.FlxImageUri,
        FlxIsCalculated = true, FlxMinimumOrderQuantity = q.FlxMinimumOrderQuantity, FlxMultiply = q.FlxMultiply, FlxPromoCode = q.FlxPromoCode,
        FlxPromoDurationLeft = q.FlxPromoDurationLeft, FlxPromoMaxQuantity = q.FlxPromoMaxQuantity, FlxPromoPrice = q.FlxPromoPrice,
        FlxPromoPriceInclVat = q.FlxPromoPriceInclVat, FlxScrapValue = q.FlxScrapValue, FlxScrapValueInclVat = q.FlxScrapValueInclVat,
        FlxTARTARTICStruct_V1 = q.FlxTARTARTICStruct_V1, FlxTGLBReturn = q.FlxTGLBReturn
      };
    }

    private TORDORDERCollStruct Orders(Func<Order, bool> which)
    {
      lock (gate)
        return new TORDORDERCollStruct { TGLBReturn = Ok(""), TORDORDERStructColl = orders.Where(which).Select(o => o.Header).ToList() };
    }

    private Order FindOrder(string source, long categoryId, long orderId)
    {
      XElement c = CompanyOf(source);
      lock (gate)
        return orders.FirstOrDefault(o => o.Company == c && o.Header.FldCategoryId == categoryId && o.Header.FldOrderId == orderId);
    }

    private static TRELDOCARStruct Doc(XElement d)
    {
      return new TRELDOCARStruct
      {
        FldId = L(d, "Id"), FldDocGUID = S(d, "DocGUID"), FldPointerTable = "RELCOMPA", FldPointerCd = "CompaId", FldPointerId = L(d, "CompanyId"),
        FldDocType = (short)L(d, "DocType"), FldDocumentKey = S(d, "DocumentKey"), FldDateTimeDocument = Date(d), FldFileType = S(d, "FileType"),
        FldStateCd = 1, FldDescription = S(d, "Description"), FldLanguageCd = S(d, "LanguageCd"), FldVersion = 1, FldDummy200 = "", TGLBReturn = Ok("")
      };
    }

    /// <summary>The text of the element in the asked language (its first two letters), else the company's, else English.</summary>
    private string ByLanguage(string element, XElement company, string language)
    {
      string asked = (language ?? "").Length >= 2 ? language.Substring(0, 2).ToLowerInvariant() : "";
      foreach (string l in new[] { asked, S(company, "LanguageCd"), "en" })
      {
        XElement e = data.Elements(element).FirstOrDefault(x => S(x, "Language") == l);
        if (e != null)
          return e.Value;
      }
      return "";
    }
  }
}
