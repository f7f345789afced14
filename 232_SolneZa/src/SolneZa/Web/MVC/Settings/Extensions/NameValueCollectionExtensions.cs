/*
 * Copies a NameValueCollection into a new dictionary, with one entry per key.
 */
using System.Collections.Generic;
using System.Collections.Specialized;

namespace SolneZa.Web.MVC.Settings.Extensions
{
    public static class NameValueCollectionExtensions
    {
        public static IDictionary<string, string> ToDictionary(this NameValueCollection col)
        {
            IDictionary<string, string> values = new Dictionary<string, string>();
            foreach (string col_key in col.AllKeys)
            {
                // The indexer comma-joins repeated values, so a=1&a=2 gives "1,2". A null key,
                // which the source collection allows, makes Add throw.
                values.Add(col_key, col[col_key]);
            }

            return values;
        }
    }
}
