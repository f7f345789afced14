// Stand-in for CleverComponents InetSuite's HtmlParser (not served here), as 215 ServerQuery and
// 219 EcoGlobalSurvival use it: parse a piece of HTML and read the text of its links. Own code,
// written from those callers.
using System;
using System.Collections.Generic;
using System.Net;
using System.Text.RegularExpressions;

namespace CleverComponents.InetSuite
{
    /// <summary>An &lt;a&gt; element: its text with tags removed and entities decoded.</summary>
    public class HtmlLink
    {
        internal HtmlLink(string linkText)
        {
            LinkText = linkText;
        }

        public string LinkText { get; private set; }
    }

    public class HtmlParser
    {
        private static readonly Regex Anchor = new Regex(@"<a(?:\s[^>]*)?>(?<text>.*?)(?:</a\s*>|$)", RegexOptions.IgnoreCase | RegexOptions.Singleline);
        private static readonly Regex Tag = new Regex(@"<[^>]*>", RegexOptions.Singleline);

        private readonly List<HtmlLink> _links = new List<HtmlLink>();

        public List<HtmlLink> Links
        {
            get { return _links; }
        }

        /// <summary>Collects the links of <paramref name="html"/> into <see cref="Links"/>.</summary>
        public void Parse(string html)
        {
            _links.Clear();
            foreach (Match m in Anchor.Matches(html ?? string.Empty))
                _links.Add(new HtmlLink(WebUtility.HtmlDecode(Tag.Replace(m.Groups["text"].Value, string.Empty))));
        }
    }
}
