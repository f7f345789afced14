// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers; this file: panel bar, menu, tree view, tool bar and site map, each
// rendered as nested HTML lists of links. A menu item without a URL posts back and raises ItemClick.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    /// <summary>Shared rendering of a link-like item: an anchor with optional image and text.</summary>
    internal static class ItemRenderer
    {
        public static void Link(HtmlTextWriter writer, ControlItem item, string navigateUrl, string imageUrl, string onClick, string cssClass)
        {
            if (!string.IsNullOrEmpty(navigateUrl)) writer.AddAttribute(HtmlTextWriterAttribute.Href, item.ResolveUrl(navigateUrl));
            else if (!string.IsNullOrEmpty(onClick)) { writer.AddAttribute(HtmlTextWriterAttribute.Href, "#"); writer.AddAttribute(HtmlTextWriterAttribute.Onclick, onClick); }
            if (!string.IsNullOrEmpty(item.ToolTip)) writer.AddAttribute(HtmlTextWriterAttribute.Title, item.ToolTip);
            writer.AddAttribute(HtmlTextWriterAttribute.Class, cssClass);
            writer.RenderBeginTag(string.IsNullOrEmpty(navigateUrl) && string.IsNullOrEmpty(onClick) ? HtmlTextWriterTag.Span : HtmlTextWriterTag.A);
            if (!string.IsNullOrEmpty(imageUrl))
            {
                writer.AddAttribute(HtmlTextWriterAttribute.Src, item.ResolveUrl(imageUrl));
                writer.AddAttribute(HtmlTextWriterAttribute.Alt, "");
                writer.RenderBeginTag(HtmlTextWriterTag.Img);
                writer.RenderEndTag();
            }
            writer.Write(item.Encoded(item.Text));
            writer.RenderEndTag();
        }

        public static void Children<T>(HtmlTextWriter writer, ControlItemCollection<T> items, string cssClass) where T : ControlItem
        {
            if (items == null || items.Count == 0) return;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, cssClass);
            writer.RenderBeginTag(HtmlTextWriterTag.Ul);
            foreach (T child in items) child.RenderControl(writer);
            writer.RenderEndTag();
        }
    }

    // ---- Panel bar ----

    public class RadPanelItemCollection : ControlItemCollection<RadPanelItem>
    {
        public RadPanelItemCollection(Control owner) : base(owner) { }
    }

    public class RadPanelItem : ControlItem, INamingContainer
    {
        private RadPanelItemCollection _items;
        private bool _templateDone;

        public RadPanelItem() { }
        public RadPanelItem(string text) { Text = text; }
        public RadPanelItem(string text, string navigateUrl) { Text = text; NavigateUrl = navigateUrl; }

        public RadPanelItemCollection Items { get { return _items ?? (_items = new RadPanelItemCollection(this)); } }
        public string NavigateUrl { get { return (string)ViewState["NavigateUrl"] ?? ""; } set { ViewState["NavigateUrl"] = value; } }
        public string ImageUrl { get { return (string)ViewState["ImageUrl"] ?? ""; } set { ViewState["ImageUrl"] = value; } }
        public bool Expanded { get { return (bool?)ViewState["Expanded"] ?? false; } set { ViewState["Expanded"] = value; } }
        public bool PreventCollapse { get; set; }
        [PersistenceMode(PersistenceMode.InnerProperty), TemplateInstance(TemplateInstance.Single)]
        public ITemplate ItemTemplate { get; set; }

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            if (ItemTemplate != null && !_templateDone)
            {
                _templateDone = true;
                ItemTemplate.InstantiateIn(this);
            }
        }

        protected override void Render(HtmlTextWriter writer)
        {
            if (!Visible) return;
            bool open = Expanded || PreventCollapse || ItemTemplate != null;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rpItem" + (open ? " rpExpanded" : ""));
            writer.RenderBeginTag(HtmlTextWriterTag.Li);
            if (ItemTemplate != null)
            {
                foreach (Control c in Controls) if (!(c is RadPanelItem)) c.RenderControl(writer);
            }
            else
            {
                string toggle = _items != null && _items.Count > 0 && NavigateUrl.Length == 0
                    ? "var u=this.parentNode.getElementsByTagName('ul')[0];if(u)u.style.display=(u.style.display=='none'?'':'none');return false;" : null;
                ItemRenderer.Link(writer, this, NavigateUrl, ImageUrl, toggle, "rpLink");
            }
            if (_items != null && _items.Count > 0)
            {
                if (!open) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
                ItemRenderer.Children(writer, _items, "rpGroup");
            }
            writer.RenderEndTag();
        }
    }

    public class RadPanelBar : RadDataBoundControl
    {
        private RadPanelItemCollection _items;

        public RadPanelItemCollection Items { get { return _items ?? (_items = new RadPanelItemCollection(this)); } }
        public PanelBarExpandMode ExpandMode { get; set; }
        public AnimationSettings ExpandAnimation { get; } = new AnimationSettings();
        public AnimationSettings CollapseAnimation { get; } = new AnimationSettings();
        public bool PersistStateInCookie { get; set; }

        public RadPanelItem FindItemByValue(string value)
        {
            foreach (RadPanelItem item in Items.Deep(i => i.Items)) if (item.Value == value) return item;
            return null;
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            ItemRenderer.Children(writer, Items, "rpRootGroup");
        }
    }

    // ---- Menu ----

    public class RadMenuItemCollection : ControlItemCollection<RadMenuItem>
    {
        public RadMenuItemCollection(Control owner) : base(owner) { }
    }

    public class MenuItemGroupSettings
    {
        public ExpandDirection ExpandDirection { get; set; }
    }

    public class RadMenuItem : ControlItem
    {
        private RadMenuItemCollection _items;

        public RadMenuItemCollection Items { get { return _items ?? (_items = new RadMenuItemCollection(this)); } }
        public string NavigateUrl { get { return (string)ViewState["NavigateUrl"] ?? ""; } set { ViewState["NavigateUrl"] = value; } }
        public bool PostBack { get { return (bool?)ViewState["PostBack"] ?? true; } set { ViewState["PostBack"] = value; } }
        public string OuterCssClass { get; set; }
        public MenuItemGroupSettings GroupSettings { get; } = new MenuItemGroupSettings();

        public RadMenu Menu
        {
            get
            {
                Control c = OwnerControl;
                while (c is RadMenuItem) c = ((RadMenuItem)c).OwnerControl;
                return c as RadMenu;
            }
        }

        /// <summary>Position of the item in the menu, e.g. "0:2" for the third child of the first item.</summary>
        internal string Path
        {
            get
            {
                var parent = OwnerControl as RadMenuItem;
                string index = Index.ToString(CultureInfo.InvariantCulture);
                return parent != null ? parent.Path + ":" + index : index;
            }
        }

        protected override void Render(HtmlTextWriter writer)
        {
            if (!Visible) return;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, ("rmItem " + OuterCssClass).Trim());
            writer.RenderBeginTag(HtmlTextWriterTag.Li);
            RadMenu menu = Menu;
            string click = NavigateUrl.Length == 0 && PostBack && Enabled && menu != null
                ? menu.Page.ClientScript.GetPostBackEventReference(menu, Path) + ";return false;" : null;
            ItemRenderer.Link(writer, this, Enabled ? NavigateUrl : null, null, click, "rmLink");
            ItemRenderer.Children(writer, _items, "rmGroup");
            writer.RenderEndTag();
        }
    }

    public class RadMenuEventArgs : EventArgs
    {
        public RadMenuEventArgs(RadMenuItem item) { Item = item; }
        public RadMenuItem Item { get; }
    }

    public class RadMenu : RadDataBoundControl, IPostBackEventHandler
    {
        private RadMenuItemCollection _items;

        public RadMenuItemCollection Items { get { return _items ?? (_items = new RadMenuItemCollection(this)); } }
        public bool EnableRoundedCorners { get; set; }
        public bool EnableShadows { get; set; }
        public bool EnableSelection { get; set; } = true;
        public string OnClientItemBlur { get; set; }
        public string OnClientItemClicked { get; set; }
        public string OnClientItemClicking { get; set; }
        public string OnClientItemClosing { get; set; }
        public string OnClientItemFocus { get; set; }
        public string OnClientItemOpening { get; set; }
        public string OnClientMouseOut { get; set; }
        public string OnClientMouseOver { get; set; }

        public event EventHandler<RadMenuEventArgs> ItemClick;

        public RadMenuItem FindItemByText(string text)
        {
            foreach (RadMenuItem item in Items.Deep(i => i.Items)) if (item.Text == text) return item;
            return null;
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            ItemRenderer.Children(writer, Items, "rmRootGroup");
        }

        public void RaisePostBackEvent(string eventArgument)
        {
            RadMenuItem item = null;
            RadMenuItemCollection list = Items;
            foreach (string part in (eventArgument ?? "").Split(':'))
            {
                int index;
                if (!int.TryParse(part, NumberStyles.Integer, CultureInfo.InvariantCulture, out index) || index < 0 || index >= list.Count) return;
                item = list[index];
                list = item.Items;
            }
            if (item != null) ItemClick?.Invoke(this, new RadMenuEventArgs(item));
        }
    }

    // ---- Tree view ----

    public class RadTreeNodeCollection : ControlItemCollection<RadTreeNode>
    {
        public RadTreeNodeCollection(Control owner) : base(owner) { }
    }

    public class RadTreeNode : ControlItem
    {
        private RadTreeNodeCollection _nodes;

        public RadTreeNodeCollection Nodes { get { return _nodes ?? (_nodes = new RadTreeNodeCollection(this)); } }
        public bool Expanded { get { return (bool?)ViewState["Expanded"] ?? false; } set { ViewState["Expanded"] = value; } }
        public bool Selected { get { return (bool?)ViewState["Selected"] ?? false; } set { ViewState["Selected"] = value; } }
        public bool Checked { get { return (bool?)ViewState["Checked"] ?? false; } set { ViewState["Checked"] = value; } }
        public string NavigateUrl { get { return (string)ViewState["NavigateUrl"] ?? ""; } set { ViewState["NavigateUrl"] = value; } }

        internal RadTreeView TreeView
        {
            get
            {
                Control c = OwnerControl;
                while (c is RadTreeNode) c = ((RadTreeNode)c).OwnerControl;
                return c as RadTreeView;
            }
        }

        protected override void Render(HtmlTextWriter writer)
        {
            if (!Visible) return;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtLI" + (Selected ? " rtSelected" : ""));
            writer.RenderBeginTag(HtmlTextWriterTag.Li);
            RadTreeView tree = TreeView;
            if (tree != null && tree.CheckBoxes)
            {
                writer.AddAttribute(HtmlTextWriterAttribute.Type, "checkbox");
                writer.AddAttribute(HtmlTextWriterAttribute.Name, tree.UniqueID + "$checked");
                writer.AddAttribute(HtmlTextWriterAttribute.Value, Value);
                if (Checked) writer.AddAttribute(HtmlTextWriterAttribute.Checked, "checked");
                writer.RenderBeginTag(HtmlTextWriterTag.Input);
                writer.RenderEndTag();
            }
            // A tree with a NodeClick handler posts the node's value back.
            string click = tree != null && tree.PostsNodeClicks ? tree.Page.ClientScript.GetPostBackEventReference(tree, Value) + ";return false;" : null;
            ItemRenderer.Link(writer, this, NavigateUrl, null, click, "rtIn");
            if (_nodes != null && _nodes.Count > 0)
            {
                if (!Expanded) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
                ItemRenderer.Children(writer, _nodes, "rtUL");
            }
            writer.RenderEndTag();
        }
    }

    public class RadTreeNodeEventArgs : EventArgs
    {
        public RadTreeNodeEventArgs(RadTreeNode node) { Node = node; }
        public RadTreeNode Node { get; }
    }

    public class RadTreeView : RadDataBoundControl, IPostBackDataHandler, IPostBackEventHandler
    {
        private RadTreeNodeCollection _nodes;

        /// <summary>Raised when a node is clicked; the clicked node becomes the selected one.</summary>
        public event EventHandler<RadTreeNodeEventArgs> NodeClick;

        internal bool PostsNodeClicks { get { return NodeClick != null && Page != null; } }

        public RadTreeNode SelectedNode
        {
            get { foreach (RadTreeNode node in Nodes.Deep(n => n.Nodes)) if (node.Selected) return node; return null; }
        }

        public RadTreeNode FindNodeByValue(string value)
        {
            foreach (RadTreeNode node in Nodes.Deep(n => n.Nodes)) if (node.Value == value) return node;
            return null;
        }

        public void RaisePostBackEvent(string eventArgument)
        {
            RadTreeNode clicked = FindNodeByValue(eventArgument);
            if (clicked == null) return;
            foreach (RadTreeNode node in Nodes.Deep(n => n.Nodes)) node.Selected = node == clicked;
            NodeClick?.Invoke(this, new RadTreeNodeEventArgs(clicked));
        }

        public RadTreeNodeCollection Nodes { get { return _nodes ?? (_nodes = new RadTreeNodeCollection(this)); } }
        public bool CheckBoxes { get; set; }
        public bool EnableDragAndDrop { get; set; }
        public bool EnableDragAndDropBetweenNodes { get; set; }
        public string OnClientMouseOut { get; set; }
        public string OnClientMouseOver { get; set; }
        public string OnClientNodeChecked { get; set; }
        public string OnClientNodeDropping { get; set; }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            if (CheckBoxes) Page?.RegisterRequiresPostBack(this);
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            ItemRenderer.Children(writer, Nodes, "rtUL");
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, System.Collections.Specialized.NameValueCollection postCollection)
        {
            if (!CheckBoxes) return false;
            var values = new HashSet<string>(postCollection.GetValues(UniqueID + "$checked") ?? new string[0]);
            foreach (RadTreeNode node in Nodes.Deep(n => n.Nodes)) node.Checked = values.Contains(node.Value);
            return false;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { }
    }

    // ---- Tool bar ----

    public class RadToolBarItemCollection : ControlItemCollection<RadToolBarButton>
    {
        public RadToolBarItemCollection(Control owner) : base(owner) { }
    }

    public class RadToolBarButton : ControlItem
    {
        public string NavigateUrl { get { return (string)ViewState["NavigateUrl"] ?? ""; } set { ViewState["NavigateUrl"] = value; } }
        public string ImageUrl { get { return (string)ViewState["ImageUrl"] ?? ""; } set { ViewState["ImageUrl"] = value; } }
        public bool PostBack { get { return (bool?)ViewState["PostBack"] ?? true; } set { ViewState["PostBack"] = value; } }

        internal RadToolBar ToolBar { get { return OwnerControl as RadToolBar; } }

        protected override void Render(HtmlTextWriter writer)
        {
            if (!Visible) return;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtbItem");
            writer.RenderBeginTag(HtmlTextWriterTag.Li);
            RadToolBar bar = ToolBar;
            string click = Attributes["OnClientClick"];
            if (NavigateUrl.Length == 0 && PostBack && Enabled && bar != null)
                click = (click ?? "") + ";" + bar.Page.ClientScript.GetPostBackEventReference(bar, bar.Items.IndexOf(this).ToString(CultureInfo.InvariantCulture)) + ";return false;";
            ItemRenderer.Link(writer, this, Enabled ? NavigateUrl : null, ImageUrl, click ?? "return false;", "rtbLink");
            writer.RenderEndTag();
        }
    }

    public class RadToolBarEventArgs : EventArgs
    {
        public RadToolBarEventArgs(RadToolBarButton item) { Item = item; }
        public RadToolBarButton Item { get; }
    }

    public class RadToolBar : RadDataBoundControl, IPostBackEventHandler
    {
        private RadToolBarItemCollection _items;

        /// <summary>Raised on the postback of a button (its argument is the button's index).</summary>
        public event EventHandler<RadToolBarEventArgs> ButtonClick;

        public void RaisePostBackEvent(string eventArgument)
        {
            int index;
            if (int.TryParse(eventArgument, NumberStyles.Integer, CultureInfo.InvariantCulture, out index) && index >= 0 && index < Items.Count)
                ButtonClick?.Invoke(this, new RadToolBarEventArgs(Items[index]));
        }

        public RadToolBarItemCollection Items { get { return _items ?? (_items = new RadToolBarItemCollection(this)); } }
        public string OnClientButtonClicked { get; set; }
        public string OnClientButtonClicking { get; set; }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            ItemRenderer.Children(writer, Items, "rtbUL");
        }
    }
}
