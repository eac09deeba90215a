// Stand-in for Telerik UI for WPF's RadGridView (not served): a plain grid over WPF's DataGrid with
// only the members this project's code and XAML use. ExportToXlsx writes a real .xlsx through
// DocumentFormat.OpenXml (XlsxWriter.cs).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Threading;
using Telerik.Windows.Controls.GridView;
using Telerik.Windows.Documents.Spreadsheet.Model;

namespace Telerik.Windows.Controls
{
    public class RadGridView : DataGrid
    {
        private bool footersPlaced;

        public RadGridView()
        {
            CanUserAddRows = false;
        }

        /// <summary>This grid has no group panel; the value is kept only.</summary>
        public bool ShowGroupPanel { get; set; }

        /// <summary>Shows each GridViewDataColumn's Footer in a bar under the rows.</summary>
        public bool ShowColumnFooters { get; set; }

        public Visibility RowIndicatorVisibility
        {
            get { return (HeadersVisibility & DataGridHeadersVisibility.Row) != 0 ? Visibility.Visible : Visibility.Collapsed; }
            set { HeadersVisibility = value == Visibility.Visible ? DataGridHeadersVisibility.All : DataGridHeadersVisibility.Column; }
        }

        public event EventHandler<GridViewCellEditEndedEventArgs> CellEditEnded;

        public event EventHandler<GridViewDeletingEventArgs> Deleting;

        public event EventHandler<GridViewElementExportingToDocumentEventArgs> ElementExportingToDocument;

        /// <summary>Ends any edit and reads the items again.</summary>
        public void Rebind()
        {
            if (!CommitEdit(DataGridEditingUnit.Row, true)) CancelEdit(DataGridEditingUnit.Row);
            Items.Refresh();
        }

        public override void OnApplyTemplate()
        {
            base.OnApplyTemplate();
            // Footers are built only once, when the template is applied, from the columns present
            // at that moment. Turning ShowColumnFooters on later, adding columns afterwards or
            // changing a Footer afterwards changes nothing here, unlike Telerik's grid, whose
            // footer row follows these changes.
            if (footersPlaced || !ShowColumnFooters) return;
            if (!(GetTemplateChild("DG_ScrollViewer") is ScrollViewer viewer) || !(viewer.Parent is Border border)) return;
            var bar = new StackPanel { Orientation = Orientation.Horizontal };
            foreach (var column in Columns.OrderBy(c => c.DisplayIndex))
            {
                var footer = new ContentControl { Content = (column as GridViewDataColumn)?.Footer };
                footer.SetBinding(WidthProperty, new Binding(nameof(DataGridColumn.ActualWidth)) { Source = column });
                footer.SetBinding(VisibilityProperty, new Binding(nameof(DataGridColumn.Visibility)) { Source = column });
                bar.Children.Add(footer);
            }
            border.Child = null;
            var dock = new DockPanel();
            DockPanel.SetDock(bar, Dock.Bottom);
            dock.Children.Add(bar);
            dock.Children.Add(viewer);
            border.Child = dock;
            footersPlaced = true;
        }

        protected override void OnCellEditEnding(DataGridCellEditEndingEventArgs e)
        {
            base.OnCellEditEnding(e);
            if (e.Cancel) return;
            // Raised once the edit has reached the item, as the grid this stands in for does.
            Dispatcher.BeginInvoke(new Action(() => CellEditEnded?.Invoke(this, new GridViewCellEditEndedEventArgs())), DispatcherPriority.Background);
        }

        /// <summary>The Delete key: Deleting may cancel; otherwise the rows still there are removed.</summary>
        protected override void OnExecutedDelete(ExecutedRoutedEventArgs e)
        {
            var items = SelectedItems.Cast<object>().Where(i => i != CollectionView.NewItemPlaceholder).ToList();
            var args = new GridViewDeletingEventArgs(items);
            Deleting?.Invoke(this, args);
            if (!args.Cancel)
            {
                var view = (IEditableCollectionView)Items;
                foreach (var item in items)
                {
                    if (Items.Contains(item)) view.Remove(item);
                }
            }
            e.Handled = true;
        }

        /// <summary>
        /// Writes the visible columns (header row, then one row per item) as a worksheet. Every cell
        /// passes through ElementExportingToDocument, whose handlers may change its value and format.
        /// </summary>
        public void ExportToXlsx(Stream stream, GridViewDocumentExportOptions options)
        {
            options = options ?? new GridViewDocumentExportOptions();
            var columns = Columns.Where(c => c.Visibility == Visibility.Visible).OrderBy(c => c.DisplayIndex).ToList();
            var rows = new List<IList<XlsxWriter.Cell>>();
            if (options.ShowColumnHeaders)
            {
                rows.Add(columns.Select(c => ExportCell(ExportElement.HeaderCell, c, null, c.Header)).ToList());
            }
            foreach (var item in Items)
            {
                if (item == CollectionView.NewItemPlaceholder) continue;
                rows.Add(columns.Select(c => ExportCell(ExportElement.Cell, c, item, (c as GridViewDataColumn)?.ValueOf(item))).ToList());
            }
            XlsxWriter.Write(stream, rows, options.AutoFitColumnsWidth, options.Culture ?? CultureInfo.CurrentCulture);
        }

        private XlsxWriter.Cell ExportCell(ExportElement element, DataGridColumn column, object dataContext, object value)
        {
            var parameters = new GridViewDocumentVisualExportParameters();
            var args = new GridViewCellExportingEventArgs(element, value, column, dataContext, parameters);
            ElementExportingToDocument?.Invoke(this, args);
            return new XlsxWriter.Cell(args.Value, parameters.Style?.Format?.FormatString);
        }
    }

    /// <summary>
    /// A column showing DataMemberBinding as text (a text box while edited), or CellTemplate when
    /// one is set. IsVisible maps onto Visibility.
    /// </summary>
    [RuntimeNameProperty(nameof(Name))]
    public class GridViewDataColumn : DataGridBoundColumn
    {
        public string Name { get; set; }

        /// <summary>
        /// Tag, Footer and CellTemplate are plain properties here, so a XAML Binding set on them
        /// fails and changing them raises no notice, unlike Telerik's column, where they are
        /// dependency properties.
        /// </summary>
        public object Tag { get; set; }

        public object Footer { get; set; }

        public DataTemplate CellTemplate { get; set; }

        public BindingBase DataMemberBinding
        {
            get { return Binding; }
            set { Binding = value; }
        }

        public bool IsVisible
        {
            get { return Visibility == Visibility.Visible; }
            set { Visibility = value ? Visibility.Visible : Visibility.Collapsed; }
        }

        protected override FrameworkElement GenerateElement(DataGridCell cell, object dataItem)
        {
            if (CellTemplate != null)
            {
                var presenter = new ContentPresenter { ContentTemplate = CellTemplate };
                presenter.SetBinding(ContentPresenter.ContentProperty, new Binding());
                return presenter;
            }
            var text = new TextBlock { Margin = new Thickness(2, 0, 2, 0), VerticalAlignment = VerticalAlignment.Center };
            if (Binding != null) BindingOperations.SetBinding(text, TextBlock.TextProperty, Binding);
            return text;
        }

        protected override FrameworkElement GenerateEditingElement(DataGridCell cell, object dataItem)
        {
            if (CellTemplate != null) return GenerateElement(cell, dataItem);
            var box = new TextBox();
            if (Binding != null) BindingOperations.SetBinding(box, TextBox.TextProperty, Binding);
            return box;
        }

        protected override object PrepareCellForEdit(FrameworkElement editingElement, RoutedEventArgs editingEventArgs)
        {
            if (!(editingElement is TextBox box)) return null;
            box.Focus();
            box.SelectAll();
            return box.Text;
        }

        /// <summary>The value DataMemberBinding's path reads from the item (null where it breaks off).</summary>
        internal object ValueOf(object item)
        {
            var path = (Binding as Binding)?.Path?.Path;
            if (string.IsNullOrEmpty(path) || path == ".") return item;
            foreach (var name in path.Split('.'))
            {
                var property = item?.GetType().GetProperty(name);
                if (property == null) return null;
                item = property.GetValue(item, null);
            }
            return item;
        }
    }

    /// <summary>
    /// Telerik's ExportElement has many more members, such as rows, footers and group rows;
    /// ExportToXlsx here raises only these two.
    /// </summary>
    public enum ExportElement
    {
        HeaderCell,
        Cell
    }

    public class GridViewDocumentExportOptions
    {
        public bool ShowColumnHeaders { get; set; } = true;

        /// <summary>Footers are not exported; the value is kept only.</summary>
        public bool ShowColumnFooters { get; set; }

        /// <summary>Groups are not exported; the value is kept only.</summary>
        public bool ShowGroupFooters { get; set; }

        public bool AutoFitColumnsWidth { get; set; }

        /// <summary>The culture text cells with a number format are read in.</summary>
        public CultureInfo Culture { get; set; }
    }

    public class GridViewElementExportingToDocumentEventArgs : EventArgs
    {
        public GridViewElementExportingToDocumentEventArgs(ExportElement element, object value)
        {
            Element = element;
            Value = value;
        }

        public ExportElement Element { get; }

        public object Value { get; set; }
    }

    public class GridViewCellExportingEventArgs : GridViewElementExportingToDocumentEventArgs
    {
        public GridViewCellExportingEventArgs(ExportElement element, object value, DataGridColumn column, object dataContext, object visualParameters)
            : base(element, value)
        {
            Column = column;
            DataContext = dataContext;
            VisualParameters = visualParameters;
        }

        public DataGridColumn Column { get; }

        public object DataContext { get; }

        public object VisualParameters { get; }
    }
}

namespace Telerik.Windows.Controls.GridView
{
    public class GridViewCellEditEndedEventArgs : EventArgs { }

    public class GridViewDeletingEventArgs : CancelEventArgs
    {
        public GridViewDeletingEventArgs(IEnumerable<object> items)
        {
            Items = items;
        }

        public IEnumerable<object> Items { get; }
    }

    public class GridViewDocumentVisualExportParameters
    {
        public CellSelectionStyle Style { get; set; }
    }

    public class CellSelectionStyle
    {
        public CellValueFormat Format { get; set; }
    }
}

namespace Telerik.Windows.Documents.Spreadsheet.Model
{
    public class CellValueFormat
    {
        public CellValueFormat(string formatString)
        {
            FormatString = formatString;
        }

        public string FormatString { get; }
    }
}
