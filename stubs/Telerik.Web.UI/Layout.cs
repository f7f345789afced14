// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers; this file: splitter and panes (divs), window and window manager (hidden
// divs with an iframe), tool tip (a div shown on Show()), dock (a div that raises Command on
// postback) and its layout and zones (divs), scheduler (a list of appointments), site map (nested lists), editor (a textarea with
// the tool settings kept for the callers) and spell checker (renders nothing: no spelling service).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    // ---- Splitter ----

    public class RadSplitter : RadWebControl
    {
        public Orientation Orientation { get; set; } = Orientation.Vertical;
        public int BorderSize { get; set; }
        public int PanesBorderSize { get; set; }
        public SplitterResizeMode ResizeMode { get; set; }
        public bool ResizeWithBrowserWindow { get; set; }
        public bool VisibleDuringInit { get; set; } = true;

        /// <summary>The panes directly inside this splitter.</summary>
        public List<RadPane> GetPanes()
        {
            var panes = new List<RadPane>();
            foreach (Control c in Controls) if (c is RadPane pane) panes.Add(pane);
            return panes;
        }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            if (Orientation == Orientation.Vertical) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "flex");
            base.AddAttributesToRender(writer);
        }
    }

    public class RadPane : RadWebControl
    {
        internal bool Collapsed { get { return (bool?)ViewState["Collapsed"] ?? false; } set { ViewState["Collapsed"] = value; } }
        public bool Locked { get; set; }
        public SplitterPaneScrolling Scrolling { get; set; }
        public string OnClientCollapsed { get; set; }
        public string OnClientExpanded { get; set; }
        public string OnClientResized { get; set; }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            if (Collapsed) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            if (Scrolling == SplitterPaneScrolling.None) writer.AddStyleAttribute(HtmlTextWriterStyle.Overflow, "hidden");
            else writer.AddStyleAttribute(HtmlTextWriterStyle.Overflow, "auto");
            base.AddAttributesToRender(writer);
        }
    }

    public class RadSplitBar : RadWebControl
    {
        public SplitBarCollapseMode CollapseMode { get; set; }
    }

    public class RadSlidingZone : RadWebControl
    {
        public string ExpandedPaneId { get; set; }
    }

    public class RadSlidingPane : RadPane
    {
        public string OnClientDocked { get; set; }
        public string OnClientUndocked { get; set; }
    }

    // ---- Windows and tool tips ----

    [Flags]
    public enum WindowBehaviors { None = 0, Resize = 1, Minimize = 2, Close = 4, Pin = 8, Maximize = 16, Move = 32, Reload = 64, Default = 127 }

    /// <summary>A dialog: a hidden div holding an iframe on NavigateUrl; client code opens it.</summary>
    public class RadWindow : RadWebControl
    {
        public string Title { get; set; }
        public bool Modal { get; set; }
        public bool KeepInScreenBounds { get; set; }
        public bool ReloadOnShow { get; set; }
        public bool VisibleStatusbar { get; set; } = true;
        public WindowBehaviors Behaviors { get; set; } = WindowBehaviors.Default;

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            if (!string.IsNullOrEmpty(Title)) writer.AddAttribute(HtmlTextWriterAttribute.Title, Title);
            base.AddAttributesToRender(writer);
        }

    }

    /// <summary>The windows of a window manager: its child controls.</summary>
    public class RadWindowCollection
    {
        private readonly RadWindowManager _owner;
        internal RadWindowCollection(RadWindowManager owner) { _owner = owner; }
        public void Add(RadWindow window) { _owner.Controls.Add(window); }
    }

    public class RadWindowManager : RadWindow
    {
        private RadWindowCollection _windows;
        public RadWindowCollection Windows { get { return _windows ?? (_windows = new RadWindowCollection(this)); } }

        protected override void Render(HtmlTextWriter writer)
        {
            // The manager itself is no dialog: only its windows are written.
            RenderChildren(writer);
        }
    }

    public enum ToolTipPosition { TopLeft = 11, TopCenter = 12, TopRight = 13, MiddleLeft = 21, Center = 22, MiddleRight = 23, BottomLeft = 31, BottomCenter = 32, BottomRight = 33 }

    public enum ToolTipRelativeDisplay { Mouse, Element, BrowserWindow }

    /// <summary>A tip for the control named by TargetControlID: a div, hidden until Show().</summary>
    public class RadToolTip : RadWebControl
    {
        private bool _show;

        public string TargetControlID { get; set; }
        public bool IsClientID { get; set; }
        public ToolTipPosition Position { get; set; } = ToolTipPosition.BottomCenter;
        public ToolTipRelativeDisplay RelativeTo { get; set; } = ToolTipRelativeDisplay.Mouse;

        /// <summary>Shows the tip when the page is rendered.</summary>
        public void Show() { _show = true; }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            if (!_show) writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            string target = TargetControlID;
            if (!string.IsNullOrEmpty(target) && !IsClientID)
            {
                Control found = NamingContainer?.FindControl(target);
                if (found != null) target = found.ClientID;
            }
            if (!string.IsNullOrEmpty(target)) writer.AddAttribute("data-target", target);
            writer.AddAttribute("data-position", Position.ToString());
            base.AddAttributesToRender(writer);
        }
    }

    // ---- Dock ----

    public class DockCommandEventArgs : CommandEventArgs
    {
        public DockCommandEventArgs(string commandName) : base(commandName, null) { }
    }

    /// <summary>A box around its children; a postback to it with a command name raises Command.</summary>
    public class RadDock : RadWebControl, IPostBackEventHandler
    {
        public event EventHandler<DockCommandEventArgs> Command;

        private WebControl _titlebar;

        /// <summary>The dock's title bar: the first child, rendered before the content.</summary>
        public WebControl TitlebarContainer
        {
            get
            {
                if (_titlebar == null) { _titlebar = new WebControl(HtmlTextWriterTag.Div) { ID = "T" }; Controls.AddAt(0, _titlebar); }
                return _titlebar;
            }
        }

        public void RaisePostBackEvent(string eventArgument)
        {
            Command?.Invoke(this, new DockCommandEventArgs(eventArgument));
        }
    }

    /// <summary>Holds the dock zones of a page (a div around them).</summary>
    public class RadDockLayout : RadWebControl { }

    /// <summary>A column of docks (a div holding them).</summary>
    public class RadDockZone : RadWebControl
    {
        public Unit MinHeight { get; set; }
        public Unit MinWidth { get; set; }
    }

    // ---- Scheduler ----

    public enum SchedulerViewType { DayView, WeekView, MonthView, TimelineView, MultiDayView, ResourceView, AgendaView, YearView }

    public class SchedulerStrings
    {
        public string ConfirmDeleteText { get; set; }
    }

    public class TimelineViewSettings
    {
        public bool UserSelectable { get; set; } = true;
    }

    /// <summary>Lists the bound appointments (subject and start) in start order.</summary>
    public class RadScheduler : RadDataBoundControl
    {
        private readonly List<KeyValuePair<DateTime, string>> _appointments = new List<KeyValuePair<DateTime, string>>();

        public string DataKeyField { get; set; }
        public string DataStartField { get; set; }
        public string DataEndField { get; set; }
        public string DataSubjectField { get; set; }
        public bool AllowEdit { get; set; } = true;
        public bool AllowInsert { get; set; } = true;
        public bool ShowAllDayRow { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        public bool ShowFullTime { get; set; }
        public SchedulerViewType SelectedView { get; set; }
        public string OnClientAppointmentClick { get; set; }
        public SchedulerStrings Localization { get; } = new SchedulerStrings();
        public TimelineViewSettings TimelineView { get; } = new TimelineViewSettings();

        protected override void PerformDataBinding(IEnumerable data)
        {
            _appointments.Clear();
            if (data == null) return;
            foreach (object item in data)
            {
                object start = DataBinder.Eval(item, DataStartField);
                string subject = Convert.ToString(DataBinder.Eval(item, DataSubjectField), CultureInfo.CurrentCulture);
                _appointments.Add(new KeyValuePair<DateTime, string>(Convert.ToDateTime(start, CultureInfo.InvariantCulture), subject));
            }
            _appointments.Sort((a, b) => a.Key.CompareTo(b.Key));
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            writer.RenderBeginTag(HtmlTextWriterTag.Ul);
            foreach (var appointment in _appointments)
            {
                writer.RenderBeginTag(HtmlTextWriterTag.Li);
                writer.WriteEncodedText(appointment.Key.ToString("g", CultureInfo.CurrentCulture) + " " + appointment.Value);
                writer.RenderEndTag();
            }
            writer.RenderEndTag();
        }
    }

    // ---- Site map ----

    public class SiteMapListLayoutSetting
    {
        public int RepeatColumns { get; set; } = 1;
        public bool AlignRows { get; set; }
    }

    public class SiteMapLevelSetting
    {
        public int Level { get; set; }
        public SiteMapListLayoutSetting ListLayout { get; } = new SiteMapListLayoutSetting();
    }

    public class SiteMapLevelSettingCollection : Collection<SiteMapLevelSetting> { }

    /// <summary>Bound rows or a hierarchy of nodes written as nested lists of links.</summary>
    public class RadSiteMap : RadTreeView
    {
        public SiteMapLevelSettingCollection LevelSettings { get; } = new SiteMapLevelSettingCollection();
        public bool ShowNodeLines { get; set; }
    }

    // ---- Editor ----

    public class EditorToolBase
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public bool Visible { get; set; } = true;
    }

    public class EditorTool : EditorToolBase
    {
    }

    public class EditorSeparator : EditorToolBase { }

    public class EditorDropDownItem
    {
        public string Name { get; set; }
        public string Value { get; set; }
    }

    public class EditorDropDownItemCollection : Collection<EditorDropDownItem> { }

    public class EditorDropDown : EditorTool
    {
        public EditorDropDownItemCollection Items { get; } = new EditorDropDownItemCollection();
    }

    public class EditorToolBaseCollection : Collection<EditorToolBase> { }

    public class EditorToolGroup
    {
        public EditorToolBaseCollection Tools { get; } = new EditorToolBaseCollection();
    }

    public class EditorToolGroupCollection : Collection<EditorToolGroup> { }

    public class FileManagerDialogConfiguration
    {
        public string[] ViewPaths { get; set; } = new string[0];
        public string[] UploadPaths { get; set; } = new string[0];
        public string[] DeletePaths { get; set; } = new string[0];
    }

    public class ImageManagerDialogConfiguration : FileManagerDialogConfiguration
    {
        public bool EnableImageEditor { get; set; }
        public string ImageEditorFileSuffix { get; set; }
    }

    /// <summary>An HTML editor: a textarea whose text is Content.</summary>
    public class RadEditor : RadWebControl, IPostBackDataHandler
    {
        public RadEditor() : base(HtmlTextWriterTag.Textarea) { }

        public string Content { get { return (string)ViewState["Content"] ?? ""; } set { ViewState["Content"] = value; } }
        public string ContentAreaCssFile { get; set; }
        public bool EnableResize { get; set; }
        public EditorToolGroupCollection Tools { get; } = new EditorToolGroupCollection();
        public ImageManagerDialogConfiguration ImageManager { get; set; } = new ImageManagerDialogConfiguration();
        public FileManagerDialogConfiguration DocumentManager { get; set; } = new FileManagerDialogConfiguration();

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID);
            base.AddAttributesToRender(writer);
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            writer.WriteEncodedText(Content);
        }

        bool IPostBackDataHandler.LoadPostData(string postDataKey, NameValueCollection postCollection)
        {
            string posted = postCollection[postDataKey];
            if (posted == null || posted == Content) return false;
            Content = posted;
            return true;
        }

        void IPostBackDataHandler.RaisePostDataChangedEvent() { }
    }

    /// <summary>Spell checker. No spelling service is available, so it renders nothing.</summary>
    public class RadSpell : RadWebControl
    {
        public ButtonType ButtonType { get; set; }
        public string SpellCheckProviderTypeName { get; set; }

        protected override void Render(HtmlTextWriter writer) { }
    }
}
