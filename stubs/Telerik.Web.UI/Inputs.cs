// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers; this file: text, numeric, masked and date inputs (on TextBox), the combo
// box (on DropDownList), the list box (on ListBox), the slider and the colour picker (HTML inputs),
// and the data types of the combo box's web service.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Drawing;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    public class InputClientEvents
    {
        public string OnValueChanged { get; set; }
    }

    /// <summary>Base of the text inputs: a TextBox with hint text.</summary>
    public class RadInputControl : TextBox
    {
        public bool EnableEmbeddedScripts { get; set; } = true;
        public string EmptyMessage { get { return (string)ViewState["EmptyMessage"] ?? ""; } set { ViewState["EmptyMessage"] = value; } }
        public SelectionOnFocus SelectionOnFocus { get; set; }
        public InputClientEvents ClientEvents { get; } = new InputClientEvents();

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            base.AddAttributesToRender(writer);
            if (EmptyMessage.Length > 0) writer.AddAttribute("placeholder", EmptyMessage);
            if (SelectionOnFocus == SelectionOnFocus.SelectAll) writer.AddAttribute("onfocus", "this.select();");
            if (!string.IsNullOrEmpty(ClientEvents.OnValueChanged))
                writer.AddAttribute("onchange", ClientEvents.OnValueChanged + "(this, {});");
        }
    }

    public class RadTextBox : RadInputControl { }

    public class NumberFormatSettings
    {
        public bool AllowRounding { get; set; } = true;
        public int DecimalDigits { get; set; } = 2;
        public string GroupSeparator { get; set; } = ",";

        internal NumberFormatInfo ToNumberFormatInfo()
        {
            var info = (NumberFormatInfo)CultureInfo.InvariantCulture.NumberFormat.Clone();
            info.NumberGroupSeparator = GroupSeparator ?? "";
            return info;
        }
    }

    /// <summary>A text box for a number between MinValue and MaxValue.</summary>
    public class RadNumericTextBox : RadInputControl
    {
        public NumberFormatSettings NumberFormat { get; } = new NumberFormatSettings();
        public double MinValue { get { return (double?)ViewState["MinValue"] ?? -70368744177664.0; } set { ViewState["MinValue"] = value; } }
        public double MaxValue { get { return (double?)ViewState["MaxValue"] ?? 70368744177664.0; } set { ViewState["MaxValue"] = value; } }

        /// <summary>The number in the box, or Nothing when it is empty or not a number. Values
        /// outside MinValue..MaxValue are clamped.</summary>
        public virtual double? Value
        {
            get
            {
                string text = (Text ?? "").Trim();
                if (text.Length == 0) return null;
                NumberFormatInfo info = NumberFormat.ToNumberFormatInfo();
                double value;
                if (!double.TryParse(text, NumberStyles.Number, info, out value) &&
                    !double.TryParse(text, NumberStyles.Number, CultureInfo.InvariantCulture, out value)) return null;
                return Math.Max(MinValue, Math.Min(MaxValue, value));
            }
            set
            {
                if (value == null) { Text = ""; return; }
                double v = value.Value;
                if (NumberFormat.AllowRounding) v = Math.Round(v, NumberFormat.DecimalDigits, MidpointRounding.AwayFromZero);
                // The posted text is the plain number (27015, 1.5); the format applies to the display only.
                Text = v.ToString("R", CultureInfo.InvariantCulture);
            }
        }
    }

    /// <summary>A text box with an input mask; the mask is given to the browser as a hint.</summary>
    public class RadMaskedTextBox : RadInputControl
    {
        public string Mask { get; set; }
        public bool HideOnBlur { get; set; }
        public int InvalidStyleDuration { get; set; }

        /// <summary>The text including the mask's literal characters.</summary>
        public string TextWithLiterals { get { return Text; } set { Text = value; } }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            base.AddAttributesToRender(writer);
            if (!string.IsNullOrEmpty(Mask)) writer.AddAttribute("data-mask", Mask);
        }
    }

    public class RadDateInput : RadInputControl { }

    public class RadTimeView : WebControl
    {
        public string HeaderText { get; set; }
    }

    /// <summary>A date input: an HTML date field.</summary>
    public class RadDatePicker : WebControl, INamingContainer
    {
        private RadDateInput _dateInput;

        public RadDatePicker() : base(HtmlTextWriterTag.Span) { }

        internal virtual TextBoxMode Mode { get { return TextBoxMode.Date; } }

        public RadDateInput DateInput
        {
            get
            {
                if (_dateInput == null)
                {
                    _dateInput = new RadDateInput { ID = "dateInput", TextMode = Mode };
                    Controls.Add(_dateInput);
                }
                return _dateInput;
            }
        }

        protected override void CreateChildControls()
        {
            base.CreateChildControls();
            _ = DateInput;
        }

        public override ControlCollection Controls { get { EnsureChildControls(); return base.Controls; } }

        private string Format { get { return Mode == TextBoxMode.Date ? "yyyy-MM-dd" : Mode == TextBoxMode.Time ? "HH:mm" : "yyyy-MM-ddTHH:mm"; } }

        /// <summary>The date in the field (its HTML value format); null when empty or unreadable.</summary>
        public DateTime? SelectedDate
        {
            get
            {
                DateTime value;
                if (DateTime.TryParseExact(DateInput.Text, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, out value)) return value;
                return null;
            }
            set { DateInput.Text = value.HasValue ? value.Value.ToString(Format, CultureInfo.InvariantCulture) : ""; }
        }

        /// <summary>The earliest date the field offers (the HTML min); DateTime.MinValue for none.</summary>
        public DateTime MinDate { get; set; }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            if (MinDate > DateTime.MinValue) DateInput.Attributes["min"] = MinDate.ToString(Format, CultureInfo.InvariantCulture);
        }
    }

    public class RadTimePicker : RadDatePicker
    {
        internal override TextBoxMode Mode { get { return TextBoxMode.Time; } }
    }

    public class RadDateTimePicker : RadDatePicker
    {
        internal override TextBoxMode Mode { get { return TextBoxMode.DateTimeLocal; } }
        public RadTimeView TimeView { get; } = new RadTimeView();
    }

    // ---- Combo box ----

    public class ComboBoxWebServiceSettings
    {
        public string Path { get; set; }
        public string Method { get; set; }
    }

    /// <summary>A drop-down list. Loading items on demand from the web service needs the
    /// vendor's client script, so here the list holds the items the server put in it.</summary>
    public class RadComboBox : DropDownList
    {
        public string Skin { get; set; }
        public bool EnableEmbeddedSkins { get; set; } = true;
        public bool EnableEmbeddedScripts { get; set; } = true;
        public string EmptyMessage { get; set; }
        public bool EnableLoadOnDemand { get; set; }
        public bool EnableVirtualScrolling { get; set; }
        public int ItemRequestTimeout { get; set; }
        public int ItemsPerRequest { get; set; } = -1;
        public bool MarkFirstMatch { get; set; }
        public bool NoWrap { get; set; }
        public bool ShowMoreResultsBox { get; set; }
        public bool ShowToggleImage { get; set; } = true;
        public bool ShowWhileLoading { get; set; }
        public string OnClientDropDownOpened { get; set; }
        public string OnClientItemsRequested { get; set; }
        public string OnClientItemsRequesting { get; set; }
        public string OnClientLoad { get; set; }
        public string OnClientSelectedIndexChanged { get; set; }
        public string OnClientSelectedIndexChanging { get; set; }
        public ComboBoxWebServiceSettings WebServiceSettings { get; } = new ComboBoxWebServiceSettings();
        public AnimationSettings ExpandAnimation { get; } = new AnimationSettings();
        public AnimationSettings CollapseAnimation { get; } = new AnimationSettings();

        protected override void RenderContents(HtmlTextWriter writer)
        {
            if (!string.IsNullOrEmpty(EmptyMessage) && Items.Count == 0)
            {
                writer.AddAttribute(HtmlTextWriterAttribute.Value, "");
                writer.RenderBeginTag(HtmlTextWriterTag.Option);
                writer.WriteEncodedText(EmptyMessage);
                writer.RenderEndTag();
            }
            base.RenderContents(writer);
        }
    }

    /// <summary>An item returned by the combo box's web service.</summary>
    public class RadComboBoxItemData
    {
        public string Text { get; set; }
        public string Value { get; set; }
        public Dictionary<string, string> Attributes { get; } = new Dictionary<string, string>();
    }

    /// <summary>The answer of the combo box's web service.</summary>
    public class RadComboBoxData
    {
        public RadComboBoxItemData[] Items { get; set; }
        public bool EndOfItems { get; set; }
        public string Message { get; set; }
    }

    /// <summary>What the combo box sends its web service: the typed text and client values.</summary>
    public class RadComboBoxContext : Dictionary<string, object>
    {
        public int NumberOfItems { get { object n; return TryGetValue("NumberOfItems", out n) ? Convert.ToInt32(n, CultureInfo.InvariantCulture) : 0; } }
        public string Text { get { object t; return TryGetValue("Text", out t) ? Convert.ToString(t, CultureInfo.InvariantCulture) : ""; } }
    }

    public class RadListBox : ListBox
    {
        public string Skin { get; set; }
        public bool EnableEmbeddedSkins { get; set; } = true;
        public bool CheckBoxes { get; set; }
        public string OnClientSelectedIndexChanged { get; set; }

        protected override void OnPreRender(EventArgs e)
        {
            if (CheckBoxes) SelectionMode = ListSelectionMode.Multiple;
            base.OnPreRender(e);
        }
    }

    // ---- Slider and colour picker ----

    /// <summary>A range input between MinimumValue and MaximumValue.</summary>
    public class RadSlider : RadWebControl, IPostBackDataHandler
    {
        public RadSlider() : base(HtmlTextWriterTag.Input) { }

        public decimal MinimumValue { get { return (decimal?)ViewState["MinimumValue"] ?? 0m; } set { ViewState["MinimumValue"] = value; } }
        public decimal MaximumValue { get { return (decimal?)ViewState["MaximumValue"] ?? 100m; } set { ViewState["MaximumValue"] = value; } }
        public decimal SmallChange { get { return (decimal?)ViewState["SmallChange"] ?? 1m; } set { ViewState["SmallChange"] = value; } }
        public decimal Value { get { return (decimal?)ViewState["Value"] ?? 0m; } set { ViewState["Value"] = value; } }
        public string OnClientValueChanged { get; set; }
        public event EventHandler ValueChanged;

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "range");
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            writer.AddAttribute("min", MinimumValue.ToString(CultureInfo.InvariantCulture));
            writer.AddAttribute("max", MaximumValue.ToString(CultureInfo.InvariantCulture));
            writer.AddAttribute("step", SmallChange.ToString(CultureInfo.InvariantCulture));
            writer.AddAttribute(HtmlTextWriterAttribute.Value, Value.ToString(CultureInfo.InvariantCulture));
            if (!string.IsNullOrEmpty(OnClientValueChanged)) writer.AddAttribute("onchange", OnClientValueChanged + "(this, {});");
            base.AddAttributesToRender(writer);
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            decimal value;
            if (!decimal.TryParse(postCollection[postDataKey], NumberStyles.Number, CultureInfo.InvariantCulture, out value) || value == Value) return false;
            Value = value;
            return true;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { ValueChanged?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>A colour input holding SelectedColor.</summary>
    public class RadColorPicker : RadWebControl, IPostBackDataHandler
    {
        public RadColorPicker() : base(HtmlTextWriterTag.Input) { }

        public Color SelectedColor { get { return (Color?)ViewState["SelectedColor"] ?? Color.Empty; } set { ViewState["SelectedColor"] = value; } }
        public bool EnableCustomColor { get; set; }
        public PaletteModes PaletteModes { get; set; } = PaletteModes.WebPalette;
        public bool ShowEmptyColor { get; set; }
        public bool ShowIcon { get; set; }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "color");
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            Color c = SelectedColor;
            if (!c.IsEmpty) writer.AddAttribute(HtmlTextWriterAttribute.Value, string.Format(CultureInfo.InvariantCulture, "#{0:x2}{1:x2}{2:x2}", c.R, c.G, c.B));
            base.AddAttributesToRender(writer);
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            string posted = postCollection[postDataKey];
            if (string.IsNullOrEmpty(posted)) return false;
            SelectedColor = ColorTranslator.FromHtml(posted);
            return false;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { }
    }
}
