// Stand-in for the hidden-string class N of Weldatia.Net: the texts are not in the source, so
// N.a returns the id it is given as invariant text and nothing else.
internal static class N
{
    internal static string a(int id)
    {
        return id.ToString(System.Globalization.CultureInfo.InvariantCulture);
    }
}
