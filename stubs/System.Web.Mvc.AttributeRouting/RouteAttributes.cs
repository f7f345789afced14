// Stand-in for the attribute-routing attributes of later ASP.NET MVC versions: they carry the
// route template of an action and the prefix of a controller. Mono's MVC 3 has no attribute
// routing, so nothing here registers routes.
using System;

namespace System.Web.Mvc
{
    /// <summary>The route template of an action, relative to its controller's prefix.</summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Method, AllowMultiple = true)]
    public sealed class RouteAttribute : Attribute
    {
        public RouteAttribute() : this(string.Empty) { }

        public RouteAttribute(string template)
        {
            Template = template;
        }

        public string Template { get; private set; }
    }

    /// <summary>The URL prefix of every route of a controller.</summary>
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class RoutePrefixAttribute : Attribute
    {
        public RoutePrefixAttribute(string prefix)
        {
            Prefix = prefix;
        }

        public string Prefix { get; private set; }
    }
}
