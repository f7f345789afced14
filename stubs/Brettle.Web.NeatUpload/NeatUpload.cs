// Stand-in for NeatUpload (Brettle.Web.NeatUpload), which no registry here serves. Written from the
// callers (210 Monitor.Web.Base Upload.aspx.vb, 148 Upload.aspx page, 021 NeatUpload/Error413.aspx):
// InputFile is ASP.NET's FileUpload with MoveTo and ContentLength, ProgressBar shows an inline
// progress frame once one of its trigger controls is clicked, and UploadHttpModule sends a request
// larger than the configured limit to ~/NeatUpload/Error413.aspx.
using System;
using System.Globalization;
using System.IO;
using System.Web;
using System.Web.Configuration;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Brettle.Web.NeatUpload
{
    [Flags]
    public enum MoveToOptions { None = 0, Overwrite = 1 }

    /// <summary>A file input whose upload is moved to its destination with MoveTo.</summary>
    public class InputFile : FileUpload
    {
        /// <summary>Size of the uploaded file in bytes.</summary>
        public long ContentLength { get { return HasFile ? PostedFile.ContentLength : 0; } }

        /// <summary>Stores the upload at <paramref name="path"/>. Without Overwrite an existing
        /// file there is an error.</summary>
        public void MoveTo(string path, MoveToOptions options)
        {
            if (!HasFile) throw new InvalidOperationException("No file was uploaded.");
            if ((options & MoveToOptions.Overwrite) == 0 && File.Exists(path))
                throw new IOException("The file '" + path + "' already exists.");
            PostedFile.SaveAs(path);
        }
    }

    /// <summary>An inline frame on Url, hidden until a control named in Triggers is clicked.</summary>
    public class ProgressBar : WebControl
    {
        public ProgressBar() : base(HtmlTextWriterTag.Div) { }

        public bool Inline { get; set; }
        /// <summary>IDs of the controls that start an upload, separated by spaces.</summary>
        public string Triggers { get; set; }
        public string Url { get; set; }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            if (Page == null || string.IsNullOrEmpty(Triggers)) return;
            foreach (string id in Triggers.Split(new[] { ' ', ',' }, StringSplitOptions.RemoveEmptyEntries))
            {
                Control trigger = NamingContainer.FindControl(id);
                string clientId = trigger != null ? trigger.ClientID : id;
                Page.ClientScript.RegisterStartupScript(typeof(ProgressBar), ClientID + "_" + clientId, string.Format(CultureInfo.InvariantCulture,
                    "(function(){{var t=document.getElementById('{0}');if(t)t.addEventListener('click',function(){{var p=document.getElementById('{1}');if(p)p.style.display='';}});}})();",
                    clientId, ClientID), true);
            }
        }

        protected override void AddAttributesToRender(HtmlTextWriter writer)
        {
            writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none");
            base.AddAttributesToRender(writer);
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            if (string.IsNullOrEmpty(Url)) return;
            if (Inline)
            {
                writer.AddAttribute(HtmlTextWriterAttribute.Src, ResolveUrl(Url));
                writer.AddAttribute("frameborder", "0");
                writer.AddStyleAttribute(HtmlTextWriterStyle.Width, "100%");
                writer.RenderBeginTag(HtmlTextWriterTag.Iframe);
                writer.RenderEndTag();
            }
            else
            {
                writer.AddAttribute(HtmlTextWriterAttribute.Href, ResolveUrl(Url));
                writer.AddAttribute(HtmlTextWriterAttribute.Target, "_blank");
                writer.RenderBeginTag(HtmlTextWriterTag.A);
                writer.RenderEndTag();
            }
        }
    }

    /// <summary>Redirects a request whose body exceeds httpRuntime's maxRequestLength to the
    /// ~/NeatUpload/Error413.aspx page instead of letting ASP.NET fail while reading it.</summary>
    public class UploadHttpModule : IHttpModule
    {
        public void Init(HttpApplication application)
        {
            application.BeginRequest += (sender, e) =>
            {
                HttpContext context = ((HttpApplication)sender).Context;
                var runtime = WebConfigurationManager.GetSection("system.web/httpRuntime") as HttpRuntimeSection;
                long limit = (runtime == null ? 4096L : runtime.MaxRequestLength) * 1024L;
                if (context.Request.ContentLength <= limit) return;
                context.Response.Redirect(VirtualPathUtility.ToAbsolute("~/NeatUpload/Error413.aspx"), false);
                ((HttpApplication)sender).CompleteRequest();
            };
        }

        public void Dispose() { }
    }
}
