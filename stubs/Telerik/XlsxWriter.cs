// Stand-in for Telerik UI for WPF's spreadsheet export (not served): writes the cells RadGridView
// hands over as one worksheet of a real .xlsx, through DocumentFormat.OpenXml.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Spreadsheet;

namespace Telerik.Windows.Controls
{
    internal static class XlsxWriter
    {
        internal struct Cell
        {
            public Cell(object value, string format)
            {
                Value = value;
                Format = format;
            }

            public object Value { get; }

            /// <summary>A number format; a text value that reads as a number under it is written as that number.</summary>
            public string Format { get; }
        }

        internal static void Write(Stream stream, IList<IList<Cell>> rows, bool autoFitColumns, CultureInfo culture)
        {
            var formats = rows.SelectMany(r => r).Select(c => c.Format).Where(f => !string.IsNullOrEmpty(f)).Distinct().ToList();
            using (var buffer = new MemoryStream())
            {
                using (var document = SpreadsheetDocument.Create(buffer, SpreadsheetDocumentType.Workbook))
                {
                    var workbookPart = document.AddWorkbookPart();
                    workbookPart.Workbook = new Workbook();
                    workbookPart.AddNewPart<WorkbookStylesPart>().Stylesheet = Styles(formats);
                    var worksheetPart = workbookPart.AddNewPart<WorksheetPart>();
                    var sheetData = new SheetData();
                    var widths = new Dictionary<int, int>();
                    for (var r = 0; r < rows.Count; r++)
                    {
                        var row = new Row { RowIndex = (uint)(r + 1) };
                        for (var c = 0; c < rows[r].Count; c++)
                        {
                            var cell = ToCell(rows[r][c], formats, culture, out var text);
                            cell.CellReference = ColumnName(c) + (r + 1);
                            row.Append(cell);
                            widths[c] = Math.Max(widths.TryGetValue(c, out var w) ? w : 0, text.Length);
                        }
                        sheetData.Append(row);
                    }
                    var worksheet = new Worksheet();
                    if (autoFitColumns && widths.Count > 0)
                    {
                        worksheet.Append(new Columns(widths.Select(w => new Column
                        {
                            Min = (uint)(w.Key + 1), Max = (uint)(w.Key + 1), Width = Math.Min(255, w.Value + 2), CustomWidth = true
                        })));
                    }
                    worksheet.Append(sheetData);
                    worksheetPart.Worksheet = worksheet;
                    workbookPart.Workbook.AppendChild(new Sheets(new Sheet
                    {
                        Id = workbookPart.GetIdOfPart(worksheetPart), SheetId = 1, Name = "Sheet1"
                    }));
                }
                buffer.Position = 0;
                buffer.CopyTo(stream);
            }
        }

        private static DocumentFormat.OpenXml.Spreadsheet.Cell ToCell(Cell source, IList<string> formats, CultureInfo culture, out string text)
        {
            var cell = new DocumentFormat.OpenXml.Spreadsheet.Cell();
            var value = source.Value;
            if (!string.IsNullOrEmpty(source.Format))
            {
                cell.StyleIndex = (uint)(formats.IndexOf(source.Format) + 1);
                if (value is string s && decimal.TryParse(s, NumberStyles.Number, culture, out var parsed)) value = parsed;
            }
            text = Convert.ToString(value, culture) ?? string.Empty;
            switch (value)
            {
                case null:
                    break;
                case byte _: case short _: case int _: case long _: case float _: case double _: case decimal _:
                    cell.DataType = CellValues.Number;
                    cell.CellValue = new CellValue(Convert.ToString(value, CultureInfo.InvariantCulture));
                    break;
                case bool b:
                    cell.DataType = CellValues.Boolean;
                    cell.CellValue = new CellValue(b ? "1" : "0");
                    break;
                // DateTime values land in this branch and are written as text in the export
                // culture, whereas Telerik's export writes a DateTime as a spreadsheet date.
                default:
                    cell.DataType = CellValues.InlineString;
                    cell.InlineString = new InlineString(new Text(text) { Space = SpaceProcessingModeValues.Preserve });
                    break;
            }
            return cell;
        }

        /// <summary>Style 0 is the default; style i+1 applies number format 164+i (formats[i]).</summary>
        private static Stylesheet Styles(IList<string> formats)
        {
            var numberingFormats = new NumberingFormats(formats.Select((f, i) => new NumberingFormat
            {
                NumberFormatId = (uint)(164 + i), FormatCode = f
            })) { Count = (uint)formats.Count };
            var cellFormats = new CellFormats(new CellFormat { NumberFormatId = 0, FontId = 0, FillId = 0, BorderId = 0, FormatId = 0 });
            foreach (var i in Enumerable.Range(0, formats.Count))
            {
                cellFormats.Append(new CellFormat { NumberFormatId = (uint)(164 + i), FontId = 0, FillId = 0, BorderId = 0, FormatId = 0, ApplyNumberFormat = true });
            }
            cellFormats.Count = (uint)(formats.Count + 1);
            return new Stylesheet(
                numberingFormats,
                new Fonts(new Font()) { Count = 1 },
                new Fills(new Fill(new PatternFill { PatternType = PatternValues.None }), new Fill(new PatternFill { PatternType = PatternValues.Gray125 })) { Count = 2 },
                new Borders(new Border()) { Count = 1 },
                new CellStyleFormats(new CellFormat()) { Count = 1 },
                cellFormats);
        }

        private static string ColumnName(int index)
        {
            var name = string.Empty;
            for (index++; index > 0; index = (index - 1) / 26) name = (char)('A' + (index - 1) % 26) + name;
            return name;
        }
    }
}
