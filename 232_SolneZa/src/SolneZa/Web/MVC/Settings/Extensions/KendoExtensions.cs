/*
 * Extension helpers for the settings area's controllers and Razor views. They render a partial
 * view to a string, build Kendo panel bars and a save/cancel toolbar, fill Kendo drop-down lists
 * from enum names, and produce an audit tooltip for an ObjectBase. The panel bars and the toolbar
 * call client-side JavaScript functions by name, so pages that use them must define those
 * functions. The drop-down helpers always use the enum member name as the item value and change
 * only the displayed text.
 */
using Kendo.Mvc.UI;
using Kendo.Mvc.UI.Fluent;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Mvc;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC.Extensions;

namespace SolneZa.Web.MVC.Settings.Extensions
{
    public static class KendoExtensions
    {
        public static string RenderRazorViewToString(this ControllerBase controller, string viewName, object model)
        {
            // Replaces the controller's current model, so anything rendered from this controller
            // afterwards sees the new model.
            controller.ViewData.Model = model;
            using (var sw = new StringWriter())
            {
                // Searches the global engine collection. A name that no engine finds leaves View
                // null, so the Render call below fails.
                var viewResult = ViewEngines.Engines.FindPartialView(controller.ControllerContext, viewName);
                var viewContext = new ViewContext(controller.ControllerContext, viewResult.View, controller.ViewData, controller.TempData, sw);
                viewResult.View.Render(viewContext, sw);
                viewResult.ViewEngine.ReleaseView(controller.ControllerContext, viewResult.View);
                return sw.GetStringBuilder().ToString();
            }
        }

        /// <summary>
        /// Nests all items under one expanded "Contents" header. An item without an id gets its
        /// zero-based list index, so the third item gets id 2, and that id is written into the
        /// caller's item.
        /// </summary>
        public static PanelBarBuilder ContentsPanelBar<T>(this WidgetFactory<T> builder, List<PanelBarItem> items)
        {
            return builder.PanelBar().Name("contentsPanelBar").ExpandMode(PanelBarExpandMode.Multiple).HtmlAttributes(new { style = "width: 100%" }).SelectedIndex(0).Items(panelbar =>
            {
                panelbar.Add().Text("Contents").Expanded(true).Items(projects =>
                {
                    for (var i = 0; i < items.Count; i++)
                    {
                        var item = items[i];
                        if (!item.HtmlAttributes.ContainsKey("id"))
                            item.HtmlAttributes.Add("id", i);

                        projects.Add().Expanded(item.Expanded).Enabled(item.Enabled).Text(item.Text).Content(item.Content).Encoded(item.Encoded).HtmlAttributes(item.HtmlAttributes).SpriteCssClasses(item.SpriteCssClasses).Selected(item.Selected);
                    }
                });
            }).Events(ev =>
            {
                ev.Select("optionSelected");
            });
        }

        /// <summary>
        /// Puts the items at the top level and fills each one from item.Html rather than
        /// item.Content. Missing ids are one-based here, so the first item gets id 1, unlike in
        /// ContentsPanelBar.
        /// </summary>
        public static PanelBarBuilder MainPanelBar<T>(this WidgetFactory<T> builder, List<PanelBarItem> items)
        {
            return builder.PanelBar().Name("mainPanelBar").ExpandMode(PanelBarExpandMode.Multiple).HtmlAttributes(new { style = "width: 100%" }).SelectedIndex(0).Items(panelbar =>
            {
                for (var i = 0; i < items.Count; i++)
                {
                    var item = items[i];
                    if (!item.HtmlAttributes.ContainsKey("id"))
                        item.HtmlAttributes.Add("id", i + 1);

                    panelbar.Add().Expanded(item.Expanded).Enabled(item.Enabled).Text(item.Text).Content(item.Html).Encoded(item.Encoded).HtmlAttributes(item.HtmlAttributes).SpriteCssClasses(item.SpriteCssClasses).Selected(item.Selected);
                }
            }).Events(ev =>
            {
                ev.Select("optionSelected");
            });
        }

        /// <summary>
        /// The Save button comes from the page's toolbar button template, and Cancel runs the
        /// client function SolneZa.Ajax.CancelClicked.
        /// </summary>
        public static ToolBarBuilder SaveOrCloseToolBar<T>(this WidgetFactory<T> builder, WebViewPage webViewPage, string name)
        {
            return builder.ToolBar().Name(name).Items(items =>
            {
                items.Add().Template(webViewPage.GetToolbarButton(Resources.Global.Save, "save"));
                items.Add().Type(CommandType.Button).Icon("cancel").Text(Resources.Global.Cancel).Click("SolneZa.Ajax.CancelClicked");
            });
        }

        public static DropDownListBuilder BindItemsFromEnum(this DropDownListBuilder builder, Enum @enum, bool normalizeOnUpper = true)
        {
            // Marks zero-width split points: between an uppercase run and a capitalised word,
            // before any capital that follows a non-capital, and after a letter that is followed
            // by a non-letter. Replacing them with a space turns "HTMLParser2" into "HTML Parser
            // 2".
            Regex regex = new Regex(@"
                (?<=[A-Z])(?=[A-Z][a-z]) |
                 (?<=[^A-Z])(?=[A-Z]) |
                 (?<=[A-Za-z])(?=[^A-Za-z])",
            RegexOptions.IgnorePatternWhitespace);

            builder.Items(items =>
            {
                foreach (string @enumItem in Enum.GetNames(@enum.GetType()))
                {
                    if(normalizeOnUpper)
                    {
                        items.Add().Text(regex.Replace(@enumItem, " ")).Value(@enumItem);
                        continue;
                    }

                    items.Add().Text(@enumItem).Value(@enumItem);
                }
            });

            return builder;
        }

        /// <summary>
        /// Works like the overload above but drops members whose names exactly match an entry in
        /// ignoreEnums, with a case-sensitive comparison.
        /// </summary>
        public static DropDownListBuilder BindItemsFromEnum(this DropDownListBuilder builder, Enum @enum, bool normalizeOnUpper = true, params string[] ignoreEnums)
        {
            Regex regex = new Regex(@"
                (?<=[A-Z])(?=[A-Z][a-z]) |
                 (?<=[^A-Z])(?=[A-Z]) |
                 (?<=[A-Za-z])(?=[^A-Za-z])",
            RegexOptions.IgnorePatternWhitespace);

            builder.Items(items =>
            {
                foreach (string @enumItem in Enum.GetNames(@enum.GetType()))
                {
                    if (!ignoreEnums.Contains(@enumItem))
                    {
                        if (normalizeOnUpper)
                        {
                            items.Add().Text(regex.Replace(@enumItem, " ")).Value(@enumItem);
                            continue;
                        }

                        items.Add().Text(@enumItem).Value(@enumItem);

                    }
                }
            });

            return builder;
        }

        public static DropDownListBuilder BindItemsFromEnumAndResource(this DropDownListBuilder builder, Enum @enum, Type resourceType)
        {
            // Activator.CreateInstance builds one instance that every item shares, so the resource
            // type needs a public parameterless constructor.
            Object resourceInstance = Activator.CreateInstance(resourceType);

            builder.Items(items =>
            {
                foreach (string @enumItem in Enum.GetNames(@enum.GetType()))
                {
                    // The display text is the resource member named like the enum member, so an
                    // enum name Active shows whatever the resource's Active member holds. Each
                    // enum name must yield a non-null value, or the ToString call fails.
                    var resourcedValue = Reflection.GetPropertyValue(resourceInstance, @enumItem);
                    items.Add().Text(resourcedValue.ToString()).Value(@enumItem);
                }
            });

            return builder;
        }

        public static DropDownListBuilder BindItemsFromEnumAndResource(this DropDownListBuilder builder, Enum @enum, Type resourceType, params string[] ignoreEnums)
        {
            Object resourceInstance = Activator.CreateInstance(resourceType);
            builder.Items(items =>
            {

                foreach (string @enumItem in Enum.GetNames(@enum.GetType()))
                {
                    // Excluded names are matched exactly and case-sensitively, as in the other
                    // ignoreEnums overload.
                    if (!ignoreEnums.Contains(@enumItem))
                    {
                        var resourcedValue = Reflection.GetPropertyValue(resourceInstance, @enumItem);
                        items.Add().Text(resourcedValue.ToString()).Value(@enumItem);
                    }
                }
            });

            return builder;
        }

        public static IHtmlString ToolTipForObjectBase<TModel>(this HtmlHelper<TModel> helper, ObjectBase objectBase, string forId)
        {
            StringBuilder stringBuilder = new StringBuilder();
            // "G" formats the value as a general date with long time in the current culture.
            stringBuilder.AppendLine($"<strong>Created On: </strong> {objectBase.CreatedOn.ToString("G")}</br>");
            stringBuilder.AppendLine($"<strong>Created By: </strong> {(objectBase.ModifiedBy > SolneZa.SDK.Security.SecurityManager.SystemAdminUserId ? new SolneZa.SDK.Objects.User(objectBase.CreatedBy).UserName : string.Empty)}</br>");
            stringBuilder.AppendLine($"<strong>Modified On: </strong> {objectBase.ModifiedOn.ToString("G")}</br>");
            // A user name is looked up only when ModifiedBy is greater than the system admin's ID;
            // otherwise the field stays empty.
            stringBuilder.AppendLine($"<strong>Modified By: </strong> {(objectBase.ModifiedBy > SolneZa.SDK.Security.SecurityManager.SystemAdminUserId ? new SolneZa.SDK.Objects.User(objectBase.ModifiedBy).UserName : string.Empty)}</br>");

            var tooltip = helper.Kendo().Tooltip();
            tooltip.For($"{forId}");

            // Raw keeps the built markup from being encoded again. The tooltip opens above the
            // targets matched by forId after 500 ms, hides 500 ms after the pointer leaves, and
            // has no callout arrow.
            return helper.Raw(tooltip.Callout(false).ShowAfter(500).HideAfter(500).Position(TooltipPosition.Up).Content(stringBuilder.ToString()).ToHtmlString());
        }
    }
}
