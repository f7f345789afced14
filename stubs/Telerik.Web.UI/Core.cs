// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers in this repository (pages, SolneZa.SDK.Web, game-hosting SDK): only the
// members they use, built on ASP.NET's own WebControls so each control renders plain HTML and posts
// back. This file: shared bases, item collections, enums and settings objects.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    /// <summary>Base of the stand-in controls: a WebControl with a skin name.</summary>
    public class RadWebControl : WebControl
    {
        public RadWebControl() : base(HtmlTextWriterTag.Div) { }
        public RadWebControl(HtmlTextWriterTag tag) : base(tag) { }

        public virtual string Skin { get { return (string)ViewState["Skin"] ?? ""; } set { ViewState["Skin"] = value; } }
        public bool EnableEmbeddedSkins { get; set; } = true;
        public string OnClientLoad { get; set; }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            string css = CssClass;
            CssClass = (GetType().Name + (Skin.Length > 0 ? " " + GetType().Name + "_" + Skin : "") + " " + css).Trim();
            base.AddAttributesToRender(writer);
            CssClass = css;
        }

        /// <summary>
        /// Applies a layout state saved by the browser (LayoutManager hands in a deserialised
        /// JSON object): width, height and collapsed.
        /// </summary>
        internal void RaiseClientLoad(Dictionary<string, object> state)
        {
            object value;
            if (state.TryGetValue("width", out value) && value != null) Width = Unit.Parse(Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture) + "px", System.Globalization.CultureInfo.InvariantCulture);
            if (state.TryGetValue("height", out value) && value != null) Height = Unit.Parse(Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture) + "px", System.Globalization.CultureInfo.InvariantCulture);
            if (state.TryGetValue("collapsed", out value) && value is bool && this is RadPane pane) pane.Collapsed = (bool)value;
        }
    }

    /// <summary>Base of the data-bound navigation controls.</summary>
    public class RadDataBoundControl : DataBoundControl
    {
        public virtual string Skin { get { return (string)ViewState["Skin"] ?? ""; } set { ViewState["Skin"] = value; } }
        public bool EnableEmbeddedSkins { get; set; } = true;

        protected override HtmlTextWriterTag TagKey { get { return HtmlTextWriterTag.Div; } }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            string css = CssClass;
            CssClass = (GetType().Name + (Skin.Length > 0 ? " " + GetType().Name + "_" + Skin : "") + " " + css).Trim();
            base.AddAttributesToRender(writer);
            CssClass = css;
        }

        /// <summary>Items are built by the callers; binding reaches the templates inside them.</summary>
        protected override void PerformDataBinding(IEnumerable data)
        {
            DataBindChildren();
        }
    }

    /// <summary>An item of a tab strip, panel bar, menu, tree or tool bar. Items are child controls
    /// of their owner, so templates inside them post back like any other control.</summary>
    public class ControlItem : WebControl
    {
        public ControlItem() : base(HtmlTextWriterTag.Li) { }

        public virtual string Text { get { return (string)ViewState["Text"] ?? ""; } set { ViewState["Text"] = value; } }
        public virtual string Value { get { return (string)ViewState["Value"] ?? ""; } set { ViewState["Value"] = value; } }

        /// <summary>The control or item whose collection holds this item, and that collection.</summary>
        internal Control OwnerControl;
        internal IList OwnerList;

        /// <summary>Position of the item in its collection.</summary>
        public int Index { get { return OwnerList == null ? -1 : OwnerList.IndexOf(this); } }

        /// <summary>Depth below the owning control: 0 for top-level items.</summary>
        public int Level
        {
            get { return OwnerControl is ControlItem parent ? parent.Level + 1 : 0; }
        }

        internal string Encoded(string text) { return System.Web.HttpUtility.HtmlEncode(text); }
    }

    /// <summary>A list of items that also places each item under its owner's controls.</summary>
    public class ControlItemCollection<T> : Collection<T> where T : ControlItem
    {
        private readonly Control _owner;

        public ControlItemCollection(Control owner) { _owner = owner; }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            item.OwnerControl = _owner;
            item.OwnerList = this;
            if (_owner != null && item.Parent != _owner) _owner.Controls.Add(item);
        }

        protected override void RemoveItem(int index)
        {
            T item = this[index];
            base.RemoveItem(index);
            if (_owner != null) _owner.Controls.Remove(item);
        }

        public T FindItemByValue(string value)
        {
            foreach (T item in this) if (item.Value == value) return item;
            return null;
        }

        internal IEnumerable<T> Deep(Func<T, IEnumerable<T>> children) => Deep(this, children);

        private static IEnumerable<T> Deep(IEnumerable<T> items, Func<T, IEnumerable<T>> children)
        {
            foreach (T item in items)
            {
                yield return item;
                foreach (T child in Deep(children(item), children)) yield return child;
            }
        }
    }

    /// <summary>A control that only renders its children (script and code blocks).</summary>
    public class RadScriptBlock : Control { }

    public class RadCodeBlock : Control { }

    public enum AnimationType { None, Linear, InQuad, OutQuad, InOutQuad, InCubic, OutCubic, InOutCubic, InQuart, OutQuart, InOutQuart, InQuint, OutQuint, InOutQuint }

    public class AnimationSettings
    {
        public int Duration { get; set; } = 450;
        public AnimationType Type { get; set; } = AnimationType.OutQuart;
    }

    public enum ButtonType { None, ImageButton, PushButton, LinkButton }

    public enum SelectionOnFocus { None, CaretToBeginning, CaretToEnd, SelectAll }

    public enum PaletteModes { WebPalette = 1, RGBSliders = 2, HSB = 4, HSV = 8, All = 15 }

    public enum PanelBarExpandMode { MultipleExpandedItems, SingleExpandedItem, FullExpandedItem }

    public enum MultiPageScrollBars { None = 0, Horizontal = 1, Vertical = 2, Both = 3, Auto = 4, Hidden = 5 }

    public enum SplitBarCollapseMode { None, Forward, Backward, Both }

    public enum SplitterResizeMode { AdjacentPane, Proportional, EndPane }

    public enum SplitterPaneScrolling { Both, X, Y, None }

    public enum ExpandDirection { Auto, Up, Down, Left, Right }
}

namespace Telerik.Web.UI.GridExcelBuilder
{
    /// <summary>Keeps the namespace a page imports; nothing in it is called.</summary>
    internal static class NamespaceHolder { }
}

namespace Telerik.Web.UI.Upload
{
    /// <summary>Keeps the namespace a C# page imports; nothing in it is called.</summary>
    internal static class NamespaceHolder { }
}

namespace Telerik.Web.Apoc.Render.Pdf
{
    public enum FontType { Link, Embed, Subset }
}
