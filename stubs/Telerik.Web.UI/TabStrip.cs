// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers; this file: the tab strip and the multi-page. Tabs are list items whose
// click shows the linked page view in the browser; the selected indexes travel in hidden inputs, so
// they survive postbacks.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Globalization;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    public class RadTabCollection : ControlItemCollection<RadTab>
    {
        public RadTabCollection(Control owner) : base(owner) { }

        /// <summary>A tab marked Selected before it was added selects itself in its strip.</summary>
        protected override void InsertItem(int index, RadTab item)
        {
            bool selected = item.Selected;
            base.InsertItem(index, item);
            if (selected && item.TabStrip != null) item.TabStrip.SelectedIndex = item.Index;
        }
    }

    public class RadTab : ControlItem
    {
        public string PageViewID { get { return (string)ViewState["PageViewID"] ?? ""; } set { ViewState["PageViewID"] = value; } }
        public bool PostBack { get { return (bool?)ViewState["PostBack"] ?? true; } set { ViewState["PostBack"] = value; } }

        public RadTab() { }
        public RadTab(string text) { Text = text; }

        public RadTabStrip TabStrip { get { return OwnerControl as RadTabStrip; } }

        public bool Selected
        {
            get
            {
                RadTabStrip strip = TabStrip;
                return strip != null ? strip.SelectedIndex == Index : (bool?)ViewState["Selected"] ?? false;
            }
            set
            {
                ViewState["Selected"] = value;
                RadTabStrip strip = TabStrip;
                if (strip != null)
                {
                    if (value) strip.SelectedIndex = Index;
                    else if (strip.SelectedIndex == Index) strip.SelectedIndex = -1;
                }
            }
        }

        /// <summary>The page view this tab shows: the one named by PageViewID, else the one at
        /// the tab's index.</summary>
        internal RadPageView PageView
        {
            get
            {
                RadMultiPage multiPage = TabStrip?.MultiPage;
                if (multiPage == null) return null;
                if (PageViewID.Length > 0) return multiPage.FindPageViewByID(PageViewID);
                int index = Index;
                return index >= 0 && index < multiPage.PageViews.Count ? multiPage.PageViews[index] : null;
            }
        }

        protected override void Render(HtmlTextWriter writer)
        {
            if (!Visible) return;
            RadTabStrip strip = TabStrip;
            bool selected = Selected;
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtsLI" + (selected ? " rtsSelected" : "") + (Enabled ? "" : " rtsDisabled"));
            if (ID != null) writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID);
            writer.RenderBeginTag(HtmlTextWriterTag.Li);
            writer.AddAttribute(HtmlTextWriterAttribute.Href, "#");
            {
                if (Enabled && strip != null)
                {
                    RadMultiPage multiPage = strip.MultiPage;
                    RadPageView view = PageView;
                    bool postBack = strip.AutoPostBack && PostBack;
                    writer.AddAttribute(HtmlTextWriterAttribute.Onclick, string.Format(CultureInfo.InvariantCulture,
                        "return RadStandInSelectTab('{0}',{1},'{2}',{3},'{4}',{5});",
                        strip.ClientID, Index, multiPage == null ? "" : multiPage.ClientID,
                        view == null ? -1 : multiPage.PageViews.IndexOf(view),
                        view == null ? "" : view.ClientID,
                        postBack ? "'" + strip.UniqueID + "'" : "null"));
                }
            }
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtsLink");
            writer.RenderBeginTag(HtmlTextWriterTag.A);
            writer.Write(Encoded(Text));
            writer.RenderEndTag();
            writer.RenderEndTag();
        }
    }

    public class RadTabStrip : RadDataBoundControl, IPostBackDataHandler
    {
        internal const string Script =
            "function RadStandInSelectTab(stripId,index,multiPageId,viewIndex,viewId,postBackId){" +
            "var s=document.getElementById(stripId+'_SelectedIndex');if(s)s.value=index;" +
            "var lis=document.getElementById(stripId).getElementsByTagName('ul')[0].children;" +
            "for(var i=0;i<lis.length;i++){lis[i].className=lis[i].className.replace(' rtsSelected','')+(i==index?' rtsSelected':'');}" +
            "if(multiPageId&&viewIndex>=0){var m=document.getElementById(multiPageId+'_SelectedIndex');if(m)m.value=viewIndex;" +
            "var views=document.getElementById(multiPageId).children;" +
            "for(var j=0;j<views.length;j++){if(views[j].tagName=='DIV')views[j].style.display=(views[j].id==viewId?'':'none');}}" +
            "if(postBackId)__doPostBack(postBackId,'');return false;}";

        private RadTabCollection _tabs;

        public RadTabCollection Tabs { get { return _tabs ?? (_tabs = new RadTabCollection(this)); } }
        public string MultiPageID { get { return (string)ViewState["MultiPageID"] ?? ""; } set { ViewState["MultiPageID"] = value; } }
        public int SelectedIndex { get { return (int?)ViewState["SelectedIndex"] ?? -1; } set { ViewState["SelectedIndex"] = value; } }
        public bool AutoPostBack { get; set; }
        public string ValidationGroup { get; set; }

        public RadMultiPage MultiPage
        {
            get
            {
                if (MultiPageID.Length == 0) return null;
                for (Control c = NamingContainer; c != null; c = c.NamingContainer)
                {
                    if (c.FindControl(MultiPageID) is RadMultiPage found) return found;
                    if (c is Page) break;
                }
                return null;
            }
        }

        public RadTab FindTabByValue(string value)
        {
            return Tabs.FindItemByValue(value);
        }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            Page?.ClientScript.RegisterClientScriptBlock(typeof(RadTabStrip), "select", Script, true);
            if (AutoPostBack) Page?.ClientScript.GetPostBackEventReference(this, "");
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtsUL");
            writer.RenderBeginTag(HtmlTextWriterTag.Ul);
            foreach (RadTab tab in Tabs) tab.RenderControl(writer);
            writer.RenderEndTag();
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "hidden");
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID + "_SelectedIndex");
            writer.AddAttribute(HtmlTextWriterAttribute.Value, SelectedIndex.ToString(CultureInfo.InvariantCulture));
            writer.RenderBeginTag(HtmlTextWriterTag.Input);
            writer.RenderEndTag();
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            int index;
            if (int.TryParse(postCollection[postDataKey], NumberStyles.Integer, CultureInfo.InvariantCulture, out index) && index != SelectedIndex)
            {
                SelectedIndex = index;
                return true;
            }
            return false;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { }
    }

    /// <summary>The page views of a multi-page: its child controls of that type.</summary>
    public class PageViewCollection : IEnumerable<RadPageView>
    {
        private readonly RadMultiPage _owner;

        internal PageViewCollection(RadMultiPage owner) { _owner = owner; }

        private List<RadPageView> Views()
        {
            var views = new List<RadPageView>();
            foreach (Control c in _owner.Controls) if (c is RadPageView view) views.Add(view);
            return views;
        }

        internal int Count { get { return Views().Count; } }
        internal RadPageView this[int index] { get { return Views()[index]; } }
        public void Add(RadPageView pageView) { _owner.Controls.Add(pageView); }
        internal int IndexOf(RadPageView pageView) { return Views().IndexOf(pageView); }
        internal List<RadPageView> All { get { return Views(); } }
        public IEnumerator<RadPageView> GetEnumerator() { return Views().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class RadMultiPage : RadWebControl, IPostBackDataHandler
    {
        private PageViewCollection _pageViews;

        public PageViewCollection PageViews { get { return _pageViews ?? (_pageViews = new PageViewCollection(this)); } }
        public int SelectedIndex { get { return (int?)ViewState["SelectedIndex"] ?? -1; } set { ViewState["SelectedIndex"] = value; } }
        public bool RenderSelectedPageOnly { get; set; }
        public MultiPageScrollBars ScrollBars { get; set; }

        internal RadPageView FindPageViewByID(string id)
        {
            foreach (RadPageView view in PageViews.All) if (view.ID == id) return view;
            return null;
        }

        protected override void AddedControl(Control control, int index)
        {
            base.AddedControl(control, index);
            if (control is RadPageView view && view.SelectedPending) SelectedIndex = PageViews.IndexOf(view);
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "hidden");
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID + "_SelectedIndex");
            writer.AddAttribute(HtmlTextWriterAttribute.Value, SelectedIndex.ToString(CultureInfo.InvariantCulture));
            writer.RenderBeginTag(HtmlTextWriterTag.Input);
            writer.RenderEndTag();
            base.RenderContents(writer);
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            int index;
            if (int.TryParse(postCollection[postDataKey], NumberStyles.Integer, CultureInfo.InvariantCulture, out index) && index != SelectedIndex)
            {
                SelectedIndex = index;
                return true;
            }
            return false;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { }
    }

    public class RadPageView : RadWebControl
    {
        internal bool SelectedPending;

        public RadMultiPage MultiPage { get { return Parent as RadMultiPage; } }

        public bool Selected
        {
            get
            {
                RadMultiPage multiPage = MultiPage;
                return multiPage == null ? SelectedPending : multiPage.SelectedIndex == multiPage.PageViews.IndexOf(this);
            }
            set
            {
                SelectedPending = value;
                RadMultiPage multiPage = MultiPage;
                if (multiPage == null) return;
                if (value) multiPage.SelectedIndex = multiPage.PageViews.IndexOf(this);
                else if (Selected) multiPage.SelectedIndex = -1;
            }
        }

        protected override void Render(HtmlTextWriter writer)
        {
            RadMultiPage multiPage = MultiPage;
            if (multiPage != null && multiPage.RenderSelectedPageOnly && !Selected) return;
            base.Render(writer);
        }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            if (!Selected) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            base.AddAttributesToRender(writer);
        }
    }
}
