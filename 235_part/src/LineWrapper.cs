using System;
using System.Collections.Generic;

// Cuts a run of console cells into rows of the buffer width; the last row may be shorter.
internal static class LineWrapper
{
    public static IEnumerable<ushort[]> SplitColorCollection(ushort[] cells, int width)
    {
        for (int i = 0; i < cells.Length; i += width)
        {
            ushort[] row = new ushort[Math.Min(width, cells.Length - i)];
            Array.Copy(cells, i, row, 0, row.Length);
            yield return row;
        }
    }

    public static IEnumerable<string> SplitStringIntoDividants(string text, int width)
    {
        for (int i = 0; i < text.Length; i += width)
        {
            yield return text.Substring(i, Math.Min(width, text.Length - i));
        }
    }
}
