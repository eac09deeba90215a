// Stand-in for Telerik UI for WPF (not served): the plain controls RadButton, RadToggleButton,
// RadTabControl, RadTabItem, RadWatermarkTextBox, RadComboBox, RadListBox and RadNumericUpDown, as
// thin classes over the WPF controls, with only the members this project uses.
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media;

namespace Telerik.Windows.Controls
{
    public class RadButton : Button { }

    public class RadToggleButton : ToggleButton { }

    public class RadTabControl : TabControl { }

    public class RadTabItem : TabItem { }

    public class RadWatermarkTextBox : TextBox { }

    public class RadComboBox : ComboBox { }

    public class RadListBox : ListBox { }

    /// <summary>
    /// A number box over a TextBox: the typed text becomes Value on Enter or when focus leaves,
    /// the Up and Down keys step it by 1. Value is kept at or above Minimum and rounded to
    /// NumberDecimalDigits; every change of Value raises ValueChanged.
    /// </summary>
    public class RadNumericUpDown : TextBox
    {
        public static readonly DependencyProperty ValueProperty = DependencyProperty.Register(
            nameof(Value), typeof(double?), typeof(RadNumericUpDown),
            new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnValueChanged, CoerceValue));

        public static readonly RoutedEvent ValueChangedEvent = EventManager.RegisterRoutedEvent(
            nameof(ValueChanged), RoutingStrategy.Bubble, typeof(EventHandler<RadRangeBaseValueChangedEventArgs>), typeof(RadNumericUpDown));

        public double? Value
        {
            get { return (double?)GetValue(ValueProperty); }
            set { SetValue(ValueProperty, value); }
        }

        public double Minimum { get; set; } = double.MinValue;

        public int NumberDecimalDigits { get; set; } = 2;

        public event EventHandler<RadRangeBaseValueChangedEventArgs> ValueChanged
        {
            add { AddHandler(ValueChangedEvent, value); }
            remove { RemoveHandler(ValueChangedEvent, value); }
        }

        private static object CoerceValue(DependencyObject d, object baseValue)
        {
            var box = (RadNumericUpDown)d;
            if (!(baseValue is double value)) return baseValue;
            return Math.Round(Math.Max(value, box.Minimum), Math.Max(0, Math.Min(15, box.NumberDecimalDigits)));
        }

        private static void OnValueChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var box = (RadNumericUpDown)d;
            box.ShowValue();
            box.RaiseEvent(new RadRangeBaseValueChangedEventArgs(ValueChangedEvent, (double?)e.OldValue, (double?)e.NewValue));
        }

        private void ShowValue()
        {
            Text = Value.HasValue ? Value.Value.ToString("N" + Math.Max(0, NumberDecimalDigits), CultureInfo.CurrentCulture) : string.Empty;
        }

        private void CommitText()
        {
            if (string.IsNullOrWhiteSpace(Text)) Value = null;
            else if (double.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, out var value)) Value = value;
            ShowValue();
        }

        protected override void OnLostKeyboardFocus(KeyboardFocusChangedEventArgs e)
        {
            base.OnLostKeyboardFocus(e);
            CommitText();
        }

        protected override void OnPreviewKeyDown(KeyEventArgs e)
        {
            base.OnPreviewKeyDown(e);
            switch (e.Key)
            {
                case Key.Enter: CommitText(); e.Handled = true; break;
                case Key.Up: Value = (Value ?? 0) + 1; e.Handled = true; break;
                case Key.Down: Value = (Value ?? 0) - 1; e.Handled = true; break;
            }
        }
    }

    public class RadRangeBaseValueChangedEventArgs : RoutedEventArgs
    {
        public RadRangeBaseValueChangedEventArgs(RoutedEvent routedEvent, double? oldValue, double? newValue) : base(routedEvent)
        {
            OldValue = oldValue;
            NewValue = newValue;
        }

        public double? OldValue { get; }

        public double? NewValue { get; }
    }

    public static class VisualExtensions
    {
        /// <summary>The nearest ancestor of type T in the visual tree, or null.</summary>
        public static T GetVisualParent<T>(this DependencyObject element) where T : DependencyObject
        {
            var parent = element == null ? null : VisualTreeHelper.GetParent(element);
            while (parent != null && !(parent is T)) parent = VisualTreeHelper.GetParent(parent);
            return (T)parent;
        }
    }
}
