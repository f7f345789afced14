// Stand-in for Kendo UI for ASP.NET MVC (Kendo.Mvc), which no registry here serves. Written from
// the callers in this repository (232 KendoExtensions.cs, 231 LogViewerController.cs, 225
// GridSettings.vb): the widget builders they chain write plain HTML (a list for the panel bar,
// buttons for the tool bar, a hidden tip element), and the data-source request binder and
// ToDataSourceResult page and sort data for grid read actions.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Web;
using System.Web.Mvc;
using Kendo.Mvc.UI.Fluent;

namespace Kendo.Mvc.UI
{
    public enum PanelBarExpandMode { Multiple }
    public enum CommandType { Button }
    public enum TooltipPosition { Up }
    public enum GridSelectionMode { Single }
    public enum GridSelectionType { Row }

    public class WidgetFactory<TModel>
    {
        public PanelBarBuilder PanelBar() { return new PanelBarBuilder(); }
        public ToolBarBuilder ToolBar() { return new ToolBarBuilder(); }
        public TooltipBuilder Tooltip() { return new TooltipBuilder(); }
    }

    public static class HtmlHelperExtension
    {
        public static WidgetFactory<TModel> Kendo<TModel>(this HtmlHelper<TModel> helper) { return new WidgetFactory<TModel>(); }
    }

    public class PanelBarItem
    {
        public string Text { get; set; }
        public bool Expanded { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Encoded { get; set; } = true;
        public bool Selected { get; set; }
        public string SpriteCssClasses { get; set; }
        /// <summary>Content written by a view.</summary>
        public Action Content { get; set; }
        /// <summary>Content as HTML text.</summary>
        public string Html { get; set; }
        public IDictionary<string, object> HtmlAttributes { get; } = new Dictionary<string, object>();
        internal List<PanelBarItem> Items { get; } = new List<PanelBarItem>();

        internal void Render(StringBuilder sb)
        {
            var attributes = new Dictionary<string, object>(HtmlAttributes);
            attributes["class"] = ("k-item" + (Expanded ? " k-state-active" : "") + (Selected ? " k-state-selected" : "") + (Enabled ? "" : " k-state-disabled")).Trim();
            sb.Append("<li").Append(Fluent.WidgetBuilderBase.Attr(attributes)).Append("><span class=\"k-link\">");
            if (!string.IsNullOrEmpty(SpriteCssClasses)) sb.Append("<span class=\"k-sprite ").Append(HttpUtility.HtmlAttributeEncode(SpriteCssClasses)).Append("\"></span>");
            sb.Append(Encoded ? HttpUtility.HtmlEncode(Text) : Text).Append("</span>");
            if (!string.IsNullOrEmpty(Html)) sb.Append("<div class=\"k-content\"").Append(Expanded ? "" : " style=\"display:none\"").Append('>').Append(Html).Append("</div>");
            if (Items.Count > 0)
            {
                sb.Append("<ul class=\"k-group\"").Append(Expanded ? "" : " style=\"display:none\"").Append('>');
                foreach (PanelBarItem item in Items) item.Render(sb);
                sb.Append("</ul>");
            }
            sb.Append("</li>");
        }
    }

    // ---- Data source ----

    internal class SortDescriptor
    {
        public string Member { get; set; }
        public bool Descending { get; set; }
    }

    /// <summary>What a grid asks its read action for: a page and a sort order.</summary>
    public class DataSourceRequest
    {
        internal int Page { get; set; } = 1;
        internal int PageSize { get; set; }
        internal IList<SortDescriptor> Sorts { get; } = new List<SortDescriptor>();
    }

    /// <summary>Binds "page", "pageSize" and "sort" ("Name-asc~Date-desc") from the request.</summary>
    public class DataSourceRequestAttribute : CustomModelBinderAttribute, IModelBinder
    {
        public override IModelBinder GetBinder() { return this; }

        public object BindModel(ControllerContext controllerContext, ModelBindingContext bindingContext)
        {
            var request = new DataSourceRequest();
            IValueProvider values = bindingContext.ValueProvider;
            int number;
            if (int.TryParse(Value(values, "page"), NumberStyles.Integer, CultureInfo.InvariantCulture, out number) && number > 0) request.Page = number;
            if (int.TryParse(Value(values, "pageSize"), NumberStyles.Integer, CultureInfo.InvariantCulture, out number) && number > 0) request.PageSize = number;
            string sort = Value(values, "sort");
            if (!string.IsNullOrEmpty(sort))
                foreach (string part in sort.Split('~'))
                {
                    int dash = part.LastIndexOf('-');
                    if (dash <= 0) continue;
                    request.Sorts.Add(new SortDescriptor { Member = part.Substring(0, dash), Descending = part.Substring(dash + 1) == "desc" });
                }
            return request;
        }

        private static string Value(IValueProvider values, string key)
        {
            ValueProviderResult result = values.GetValue(key);
            return result == null ? null : result.AttemptedValue;
        }
    }

    public class DataSourceResult
    {
        public IEnumerable Data { get; set; }
        public int Total { get; set; }
    }
}

namespace Kendo.Mvc.UI.Fluent
{
    using Kendo.Mvc.UI;

    /// <summary>Base of the widget builders: renders the widget when written into a view.</summary>
    public abstract class WidgetBuilderBase : IHtmlString
    {
        internal string WidgetName;
        internal IDictionary<string, object> Attributes = new Dictionary<string, object>();

        public abstract string ToHtmlString();
        public override string ToString() { return ToHtmlString(); }

        internal static string Attr(IDictionary<string, object> attributes)
        {
            var sb = new StringBuilder();
            foreach (var pair in attributes)
                sb.Append(' ').Append(pair.Key).Append("=\"").Append(HttpUtility.HtmlAttributeEncode(Convert.ToString(pair.Value, CultureInfo.InvariantCulture))).Append('"');
            return sb.ToString();
        }
    }

    // ---- Panel bar ----

    public class PanelBarItemBuilder
    {
        private readonly PanelBarItem _item;

        internal PanelBarItemBuilder(PanelBarItem item) { _item = item; }

        public PanelBarItemBuilder Text(string value) { _item.Text = value; return this; }
        public PanelBarItemBuilder Expanded(bool value) { _item.Expanded = value; return this; }
        public PanelBarItemBuilder Enabled(bool value) { _item.Enabled = value; return this; }
        public PanelBarItemBuilder Encoded(bool value) { _item.Encoded = value; return this; }
        public PanelBarItemBuilder Selected(bool value) { _item.Selected = value; return this; }
        public PanelBarItemBuilder SpriteCssClasses(string value) { _item.SpriteCssClasses = value; return this; }
        public PanelBarItemBuilder Content(Action value) { _item.Content = value; return this; }
        public PanelBarItemBuilder Content(string value) { _item.Html = value; return this; }

        public PanelBarItemBuilder HtmlAttributes(IDictionary<string, object> attributes)
        {
            foreach (var pair in attributes) _item.HtmlAttributes[pair.Key] = pair.Value;
            return this;
        }

        public PanelBarItemBuilder Items(Action<PanelBarItemFactory> addItems)
        {
            addItems(new PanelBarItemFactory(_item.Items));
            return this;
        }
    }

    public class PanelBarItemFactory
    {
        private readonly List<PanelBarItem> _items;

        internal PanelBarItemFactory(List<PanelBarItem> items) { _items = items; }

        public PanelBarItemBuilder Add()
        {
            var item = new PanelBarItem();
            _items.Add(item);
            return new PanelBarItemBuilder(item);
        }
    }

    public class PanelBarEventBuilder
    {
        internal readonly Dictionary<string, string> Handlers = new Dictionary<string, string>();

        public PanelBarEventBuilder Select(string handler) { Handlers["select"] = handler; return this; }
    }

    public class PanelBarBuilder : WidgetBuilderBase
    {
        private readonly List<PanelBarItem> _items = new List<PanelBarItem>();
        private readonly PanelBarEventBuilder _events = new PanelBarEventBuilder();
        private PanelBarExpandMode _expandMode;
        private int _selectedIndex = -1;

        public PanelBarBuilder Name(string name) { WidgetName = name; return this; }
        public PanelBarBuilder ExpandMode(PanelBarExpandMode mode) { _expandMode = mode; return this; }
        public PanelBarBuilder SelectedIndex(int index) { _selectedIndex = index; return this; }
        public PanelBarBuilder HtmlAttributes(object attributes) { Attributes = HtmlHelper.AnonymousObjectToHtmlAttributes(attributes); return this; }
        public PanelBarBuilder Items(Action<PanelBarItemFactory> addItems) { addItems(new PanelBarItemFactory(_items)); return this; }
        public PanelBarBuilder Events(Action<PanelBarEventBuilder> addEvents) { addEvents(_events); return this; }

        public override string ToHtmlString()
        {
            if (_selectedIndex >= 0 && _selectedIndex < _items.Count) _items[_selectedIndex].Selected = true;
            var attributes = new Dictionary<string, object>(Attributes) { ["id"] = WidgetName, ["class"] = "k-widget k-panelbar" };
            attributes["data-expand-mode"] = _expandMode.ToString().ToLowerInvariant();
            foreach (var handler in _events.Handlers) attributes["data-" + handler.Key] = handler.Value;
            var sb = new StringBuilder("<ul").Append(Attr(attributes)).Append('>');
            foreach (PanelBarItem item in _items) item.Render(sb);
            return sb.Append("</ul>").ToString();
        }
    }

    // ---- Tool bar ----

    public class ToolBarItemBuilder
    {
        internal string TemplateHtml, TextValue, IconValue, ClickHandler;
        internal CommandType TypeValue;

        public ToolBarItemBuilder Template(string html) { TemplateHtml = html; return this; }
        public ToolBarItemBuilder Type(CommandType type) { TypeValue = type; return this; }
        public ToolBarItemBuilder Icon(string icon) { IconValue = icon; return this; }
        public ToolBarItemBuilder Text(string text) { TextValue = text; return this; }
        public ToolBarItemBuilder Click(string handler) { ClickHandler = handler; return this; }
    }

    public class ToolBarItemFactory
    {
        internal readonly List<ToolBarItemBuilder> Items = new List<ToolBarItemBuilder>();

        public ToolBarItemBuilder Add()
        {
            var item = new ToolBarItemBuilder();
            Items.Add(item);
            return item;
        }
    }

    public class ToolBarBuilder : WidgetBuilderBase
    {
        private readonly ToolBarItemFactory _factory = new ToolBarItemFactory();

        public ToolBarBuilder Name(string name) { WidgetName = name; return this; }
        public ToolBarBuilder Items(Action<ToolBarItemFactory> addItems) { addItems(_factory); return this; }

        public override string ToHtmlString()
        {
            var sb = new StringBuilder("<div id=\"").Append(HttpUtility.HtmlAttributeEncode(WidgetName)).Append("\" class=\"k-widget k-toolbar\">");
            foreach (ToolBarItemBuilder item in _factory.Items)
            {
                if (item.TemplateHtml != null) { sb.Append(item.TemplateHtml); continue; }
                sb.Append("<button type=\"button\" class=\"k-button\"");
                if (!string.IsNullOrEmpty(item.ClickHandler))
                    sb.Append(" onclick=\"").Append(HttpUtility.HtmlAttributeEncode(item.ClickHandler + "({sender: this});")).Append('"');
                sb.Append('>');
                if (!string.IsNullOrEmpty(item.IconValue)) sb.Append("<span class=\"k-icon k-i-").Append(HttpUtility.HtmlAttributeEncode(item.IconValue)).Append("\"></span>");
                sb.Append(HttpUtility.HtmlEncode(item.TextValue)).Append("</button>");
            }
            return sb.Append("</div>").ToString();
        }
    }

    // ---- Drop-down list ----

    public class DropDownListItemBuilder
    {
        internal string TextValue, ValueValue;

        public DropDownListItemBuilder Text(string text) { TextValue = text; return this; }
        public DropDownListItemBuilder Value(string value) { ValueValue = value; return this; }
    }

    public class DropDownListItemFactory
    {
        internal readonly List<DropDownListItemBuilder> Items = new List<DropDownListItemBuilder>();

        public DropDownListItemBuilder Add()
        {
            var item = new DropDownListItemBuilder();
            Items.Add(item);
            return item;
        }
    }

    public class DropDownListBuilder : WidgetBuilderBase
    {
        private readonly DropDownListItemFactory _factory = new DropDownListItemFactory();

        public DropDownListBuilder Items(Action<DropDownListItemFactory> addItems) { addItems(_factory); return this; }

        public override string ToHtmlString()
        {
            var sb = new StringBuilder("<select>");
            foreach (DropDownListItemBuilder item in _factory.Items)
                sb.Append("<option value=\"").Append(HttpUtility.HtmlAttributeEncode(item.ValueValue)).Append("\">").Append(HttpUtility.HtmlEncode(item.TextValue)).Append("</option>");
            return sb.Append("</select>").ToString();
        }
    }

    // ---- Tool tip ----

    /// <summary>A tip for the element with the given id: a hidden element the page's script shows.</summary>
    public class TooltipBuilder : WidgetBuilderBase
    {
        private string _for, _content;
        private bool _callout = true;
        private int _showAfter = 100, _hideAfter = 100;
        private TooltipPosition _position;

        public TooltipBuilder For(string selector) { _for = selector; return this; }
        public TooltipBuilder Callout(bool value) { _callout = value; return this; }
        public TooltipBuilder ShowAfter(int milliseconds) { _showAfter = milliseconds; return this; }
        public TooltipBuilder HideAfter(int milliseconds) { _hideAfter = milliseconds; return this; }
        public TooltipBuilder Position(TooltipPosition position) { _position = position; return this; }
        public TooltipBuilder Content(string html) { _content = html; return this; }

        public override string ToHtmlString()
        {
            var attributes = new Dictionary<string, object>
            {
                ["class"] = "k-widget k-tooltip" + (_callout ? " k-tooltip-callout" : ""),
                ["style"] = "display:none",
                ["data-for"] = _for,
                ["data-position"] = _position.ToString().ToLowerInvariant(),
                ["data-show-after"] = _showAfter,
                ["data-hide-after"] = _hideAfter,
            };
            return "<div" + Attr(attributes) + ">" + _content + "</div>";
        }
    }

}

namespace Kendo.Mvc.Extensions
{
    using Kendo.Mvc.UI;

    public static class QueryableExtensions
    {
        /// <summary>Sorts the data as the request asks, then cuts out the requested page.</summary>
        public static DataSourceResult ToDataSourceResult(this IEnumerable enumerable, DataSourceRequest request)
        {
            List<object> rows = enumerable.Cast<object>().ToList();
            IOrderedEnumerable<object> ordered = null;
            foreach (SortDescriptor sort in request.Sorts)
            {
                Func<object, object> key = row => System.Web.UI.DataBinder.Eval(row, sort.Member);
                IComparer<object> comparer = Comparer<object>.Create((a, b) => a == null ? (b == null ? 0 : -1) : b == null ? 1 : Comparer.DefaultInvariant.Compare(a, b));
                ordered = ordered == null
                    ? (sort.Descending ? rows.OrderByDescending(key, comparer) : rows.OrderBy(key, comparer))
                    : (sort.Descending ? ordered.ThenByDescending(key, comparer) : ordered.ThenBy(key, comparer));
            }
            IEnumerable<object> result = ordered ?? (IEnumerable<object>)rows;
            if (request.PageSize > 0) result = result.Skip((request.Page - 1) * request.PageSize).Take(request.PageSize);
            return new DataSourceResult { Data = result.ToList(), Total = rows.Count };
        }
    }
}
