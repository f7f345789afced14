// Stand-in for Telerik UI for ASP.NET AJAX (Telerik.Web.UI), which no registry here serves.
// Written from the callers; this file: the AJAX manager, proxy, panels and XmlHttp panel. There is no
// partial rendering here: every request is a plain postback, scripts queued for the response are
// emitted as start-up scripts and settings are kept only so the callers can fill them.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Telerik.Web.UI
{
    public class AjaxUpdatedControl
    {
        public string ControlID { get; set; }
        public Unit UpdatePanelHeight { get; set; }
    }

    public class AjaxUpdatedControlsCollection : Collection<AjaxUpdatedControl> { }

    public class AjaxSetting
    {
        public string AjaxControlID { get; set; }
        [PersistenceMode(PersistenceMode.InnerProperty)]
        public AjaxUpdatedControlsCollection UpdatedControls { get; } = new AjaxUpdatedControlsCollection();
    }

    public class AjaxSettingsCollection : Collection<AjaxSetting>
    {
        /// <summary>Records that <paramref name="updatedControl"/> is refreshed when
        /// <paramref name="ajaxifiedControl"/> posts back.</summary>
        public void AddAjaxSetting(Control ajaxifiedControl, Control updatedControl)
        {
            var setting = new AjaxSetting { AjaxControlID = ajaxifiedControl.ID };
            setting.UpdatedControls.Add(new AjaxUpdatedControl { ControlID = updatedControl.ID });
            Add(setting);
        }
    }

    public class AjaxClientEvents
    {
        public string OnRequestStart { get; set; }
        public string OnResponseEnd { get; set; }
    }

    public class AjaxRequestEventArgs : EventArgs
    {
        public AjaxRequestEventArgs(string argument) { Argument = argument; }
        public string Argument { get; }
    }

    public class AjaxSettingCreatedEventArgs : EventArgs
    {
        public AjaxSettingCreatedEventArgs(UpdatePanel updatePanel) { UpdatePanel = updatePanel; }

        public UpdatePanel UpdatePanel { get; }
    }

    /// <summary>Common part of the manager and the panel: scripts to run after the response.</summary>
    public class RadAjaxControl : RadWebControl, IPostBackEventHandler
    {
        public List<string> ResponseScripts { get; } = new List<string>();
        public bool EnableAJAX { get; set; } = true;
        public AjaxClientEvents ClientEvents { get; } = new AjaxClientEvents();
        public AjaxSettingsCollection AjaxSettings { get; } = new AjaxSettingsCollection();

        /// <summary>Never raised: without partial rendering no update panel is created.</summary>
        public event EventHandler<AjaxSettingCreatedEventArgs> AjaxSettingCreated;
        public event EventHandler<AjaxRequestEventArgs> AjaxRequest;

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            for (int i = 0; i < ResponseScripts.Count; i++)
                Page.ClientScript.RegisterStartupScript(GetType(), UniqueID + "_response" + i, ResponseScripts[i], true);
        }

        /// <summary>Client code posts back with <c>__doPostBack(uniqueId, argument)</c>.</summary>
        public void RaisePostBackEvent(string eventArgument)
        {
            AjaxRequest?.Invoke(this, new AjaxRequestEventArgs(eventArgument));
        }
    }

    public class RadAjaxManager : RadAjaxControl
    {
        private const string ItemKey = "Telerik.Web.UI.RadAjaxManager";

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            if (Page != null && !Page.Items.Contains(ItemKey)) Page.Items[ItemKey] = this;
        }

        /// <summary>The manager placed on the page, or Nothing.</summary>
        public static RadAjaxManager GetCurrent(Page page)
        {
            return page == null ? null : page.Items[ItemKey] as RadAjaxManager;
        }

        protected override void Render(HtmlTextWriter writer) { }
    }

    /// <summary>Carries AJAX settings for a content page; renders nothing.</summary>
    public class RadAjaxManagerProxy : Control
    {
        [PersistenceMode(PersistenceMode.InnerProperty)]
        public AjaxSettingsCollection AjaxSettings { get; } = new AjaxSettingsCollection();
    }

    /// <summary>A plain panel (a div) around its children.</summary>
    public class RadAjaxPanel : RadAjaxControl { }

    /// <summary>The loading indicator; without partial rendering it stays hidden.</summary>
    public class RadAjaxLoadingPanel : RadWebControl
    {
        public int InitialDelayTime { get; set; }
        public bool IsSticky { get; set; }
        public int MinDisplayTime { get; set; }
        public int Transparency { get; set; }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            base.AddAttributesToRender(writer);
        }
    }

    public class RadXmlHttpPanelEventArgs : EventArgs
    {
        public RadXmlHttpPanelEventArgs(string value) { Value = value; }
        public string Value { get; }
    }

    /// <summary>A panel that raises ServiceRequest when the client posts back to it with a value.</summary>
    public class RadXmlHttpPanel : RadWebControl, IPostBackEventHandler
    {
        public bool EnableClientScriptEvaluation { get; set; }
        public string OnClientResponseEnded { get; set; }

        public event EventHandler<RadXmlHttpPanelEventArgs> ServiceRequest;

        public void RaisePostBackEvent(string eventArgument)
        {
            ServiceRequest?.Invoke(this, new RadXmlHttpPanelEventArgs(eventArgument));
        }
    }
}
