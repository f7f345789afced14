/// <summary>
/// Process entry point that hands its arguments to the proxy startup, which then blocks
/// indefinitely.
/// </summary>
internal static class ProgramEntry
{
    static void Main(string[] args)
    {
        ProxyHost.Start(args);
    }
}
