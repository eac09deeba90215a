// Stand-in for the files that the back end's addresses name (the maker's servers are not in the
// project): the release folder (version file and set-up), the price lists of the price-list
// endpoints (version file and password zip) and the article images, made from the data file
// (backend-data.xml) and served over the stand-in's own HTTP listener; and the documents as PDF.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Linq;
using ICSharpCode.SharpZipLib.Zip;
using ServiceInterface.GlobalStructs;
using Thrift.Protocol;
using Thrift.Transport;

namespace BackEnd
{
  public partial class BackEndHandler
  {
    /// <summary>
    /// The file at path (below the stand-in's address) for the customer relUid, or null when there
    /// is none: images/{file}; downloads/{company id}/version and its set-up;
    /// {endpoint}/pricelists/{brand} and {endpoint}/pricelists/{brand}/{version}.zip of the customer's endpoints.
    /// </summary>
    public byte[] FileAt(string path, string relUid)
    {
      path = Uri.UnescapeDataString(path.TrimStart('/'));
      XElement image = data.Elements("Image").FirstOrDefault(i => S(i, "Uri") == path);
      if (image != null)
        return Convert.FromBase64String(image.Value.Trim());
      XElement c = data.Elements("Company").FirstOrDefault(x => string.Equals(S(x, "RELUid"), relUid, StringComparison.OrdinalIgnoreCase));
      XElement release = data.Element("Release");
      if (c == null)
        return null;
      if (release != null && path == "downloads/" + S(c, "Id") + "/version")
        return Bytes(new TWiuseVersionStruct(new TFileCopyStruct(), Ok("")) { VersionNr = S(release, "Version"), DownloadFileName = S(release, "File") });
      if (release != null && path == "downloads/" + S(c, "Id") + "/" + S(release, "File"))
        return Encoding.UTF8.GetBytes(release.Value.Trim());
      foreach (XElement e in c.Elements("PricelistEndpoint").Where(e => path.StartsWith(S(e, "Endpoint") + "/pricelists/")))
      {
        string[] rest = path.Substring(S(e, "Endpoint").Length + "/pricelists/".Length).Split('/');
        XElement list = data.Elements("Pricelist").FirstOrDefault(l => S(l, "Brand") == rest[0] && List(e, "Brands").Contains(rest[0]));
        if (list != null && rest.Length == 1)
          return Bytes(new TINVPriceListStruct_V2(Date(list), Ok(""), new TFileCopyStruct()) { FlxBrand = rest[0], FlxVersion = S(list, "Version"), FlxPassword = S(list, "Password") });
        if (list != null && rest.Length == 2 && rest[1] == S(list, "Version") + ".zip")
          return Zip(rest[0] + S(list, "Version") + ".txt", S(list, "Password"), PriceList(rest[0], c));
      }
      return null;
    }

    /// <summary>The price list of a brand for the company: its articles (named brand-...) with gross and net price, tab-separated.</summary>
    private byte[] PriceList(string brand, XElement c)
    {
      var text = new StringBuilder("Article\tDescription\tGross price\tNet price\tCurrency\r\n");
      foreach (XElement a in data.Elements("Article").Where(a => S(a, "Name").StartsWith(brand + "-")))
        text.AppendFormat(Inv, "{0}\t{1}\t{2:0.00}\t{3:0.00}\t{4}\r\n", S(a, "Name"), S(a, "Description1"), D(a, "GrossPrice"), D(a, "GrossPrice") * (1 - D(a, "Discount") / 100), S(c, "Currency"));
      return Encoding.UTF8.GetBytes(text.ToString());
    }

    private static byte[] Zip(string entryName, string password, byte[] content)
    {
      var zip = new MemoryStream();
      using (var output = new ZipOutputStream(zip) { Password = password })
      {
        output.PutNextEntry(new ZipEntry(entryName));
        output.Write(content, 0, content.Length);
      }
      return zip.ToArray();
    }

    private static byte[] Bytes(TBase s)
    {
      var bytes = new MemoryStream();
      s.Write(new TBinaryProtocol(new TStreamTransport(null, bytes)));
      return bytes.ToArray();
    }

    /// <summary>A one-page PDF showing the lines in Helvetica.</summary>
    private static byte[] Pdf(IEnumerable<string> lines)
    {
      string content = "BT /F1 12 Tf 14 TL 50 790 Td " + string.Concat(lines.Select(l => "(" + l.Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)") + ") ' ")) + "ET";
      string[] objects =
      {
        "<< /Type /Catalog /Pages 2 0 R >>",
        "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
        "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
        "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
        "<< /Length " + content.Length + " >>\nstream\n" + content + "\nendstream"
      };
      var pdf = new StringBuilder("%PDF-1.4\n");
      var offsets = new List<int>();
      for (int i = 0; i < objects.Length; i++)
      {
        offsets.Add(pdf.Length);
        pdf.Append(i + 1).Append(" 0 obj\n").Append(objects[i]).Append("\nendobj\n");
      }
      int xref = pdf.Length;
      pdf.Append("xref\n0 ").Append(objects.Length + 1).Append("\n0000000000 65535 f \n");
      foreach (int offset in offsets)
        pdf.Append(offset.ToString("D10")).Append(" 00000 n \n");
      pdf.Append("trailer\n<< /Size ").Append(objects.Length + 1).Append(" /Root 1 0 R >>\nstartxref\n").Append(xref).Append("\n%%EOF\n");
      return Encoding.ASCII.GetBytes(pdf.ToString());
    }
  }
}
