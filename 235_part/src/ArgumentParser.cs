using System;
using System.Collections.Generic;
using System.Globalization;

// Reads RunMirror's arguments: "-name value", "-name=value" or a bare "-name" flag. A following
// argument is the value unless it is itself "-letters" (so "-5" or "-console -game x" are values;
// a value that is a single "-word" is given as "-name=-word").
internal sealed class ArgumentParser
{
    private readonly Dictionary<string, string> values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

    public ArgumentParser(string[] args)
    {
        for (int i = 0; i < args.Length; i++)
        {
            if (!IsName(args[i]))
            {
                continue;
            }

            string name = args[i].Substring(1);
            string value = string.Empty;
            int split = name.IndexOf('=');
            if (split >= 0)
            {
                value = name.Substring(split + 1);
                name = name.Substring(0, split);
            }
            else if (i + 1 < args.Length && !IsName(args[i + 1]))
            {
                value = args[++i];
            }
            values[name] = value;
        }
    }

    private static bool IsName(string arg)
    {
        int end = arg.IndexOf('=');
        if (end < 0)
        {
            end = arg.Length;
        }
        if (end < 2 || arg[0] != '-')
        {
            return false;
        }
        for (int i = 1; i < end; i++)
        {
            if (!char.IsLetter(arg[i]))
            {
                return false;
            }
        }
        return true;
    }

    // True when the argument was given.
    public bool Boolean(string name)
    {
        return values.ContainsKey(name);
    }

    public string String(string name)
    {
        string value;
        return values.TryGetValue(name, out value) ? value : null;
    }

    public int Number(string name)
    {
        int value;
        return int.TryParse(String(name), NumberStyles.Integer, CultureInfo.InvariantCulture, out value) ? value : 0;
    }

    public float Float(string name)
    {
        float value;
        return float.TryParse(String(name), NumberStyles.Float, CultureInfo.InvariantCulture, out value) ? value : 0f;
    }
}
