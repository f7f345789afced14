using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Threading.Tasks;
using System.Web;
using SelteRio.Properties;

internal sealed class ConsoleMirror
{
    #region Public Attributes
    public static NativeMethods.PaletteEntry[] Palette;
    public static Color DefaultBackground;
    public static Color DefaultForeground;
    #endregion

    #region Public Fields
    public static bool StopRequested = false;
    public static string OutputMode = Strings.outputMethod;
    public static bool ShouldFlush = false;
    public static bool TrimTrailing = false;
    public static bool SuppressColors = false;
    public static bool Ready = false;
    #endregion

    #region Console input
    public static void WriteText(string text)
    {
        WriteText(text, false);
    }

    public static void WriteText(string text, bool exitAfterWrite)
    {
        // Wait until the mirrored console is ready
        while (!Ready)
        {
            if (StopRequested)
            {
                return;
            }
            Task.Delay(50).Wait();
        }

        // -10 is STD_INPUT_HANDLE. After attaching, this is the input of the mirrored console.
        IntPtr hctl_input = NativeMethods.GetStdHandle(-10);
        List<NativeMethods.InputRecord> records = new List<NativeMethods.InputRecord>();

        // Queue a key press for each character
        foreach (char c in text)
        {
            // Each character is sent only as a key-down event. The virtual key code is the
            // character value, which matches only for digits and upper-case letters.
            records.Add(new NativeMethods.InputRecord() { EventType = 1, KeyEvent = new NativeMethods.KeyEventRecord() { bKeyDown = true, UnicodeChar = c, wVirtualKeyCode = c } });
        }

        // Finish with the enter key
        records.Add(new NativeMethods.InputRecord() { EventType = 1, KeyEvent = new NativeMethods.KeyEventRecord() { bKeyDown = true, wVirtualKeyCode = 13, UnicodeChar = '\r' } });
        records.Add(new NativeMethods.InputRecord() { EventType = 1, KeyEvent = new NativeMethods.KeyEventRecord() { bKeyDown = false } });

        uint written;
        NativeMethods.WriteConsoleInput(hctl_input, records.ToArray(), (uint)records.Count(), out written);

        if (exitAfterWrite)
        {
            // Ends the whole process, so only the input-only mode passes true, through
            // BackgroundRunner.
            Environment.Exit(0);
        }
    }

    public static void WriteChar(char character)
    {
        WriteChar(character, false);
    }

    public static void WriteChar(char character, bool exitAfterWrite)
    {
        // Wait until the mirrored console is ready
        while (!Ready)
        {
            if (StopRequested)
            {
                return;
            }
            Task.Delay(50).Wait();
        }

        IntPtr hctl_input = NativeMethods.GetStdHandle(-10);
        List<NativeMethods.InputRecord> records = new List<NativeMethods.InputRecord>();
        records.Add(new NativeMethods.InputRecord() { EventType = 1, KeyEvent = new NativeMethods.KeyEventRecord() { bKeyDown = true, UnicodeChar = character, wVirtualKeyCode = character } });
        records.Add(new NativeMethods.InputRecord() { EventType = 1, KeyEvent = new NativeMethods.KeyEventRecord() { bKeyDown = false } });

        uint written;
        NativeMethods.WriteConsoleInput(hctl_input, records.ToArray(), (uint)records.Count(), out written);

        if (exitAfterWrite)
        {
            Environment.Exit(0);
        }
    }
    #endregion

    #region Public Methods
    public static void RunMirror(string[] args)
    {
        BackgroundRunner runner = new BackgroundRunner();
        ArgumentParser conf = new ArgumentParser(args);  // Create instance of settings object

        // Check if the tracked position should follow the cursor when the screen is cleared
        bool shouldBottomAlign = conf.Boolean("bottomAlign");

        // Check if the console window should be maximized
        bool shouldMaximize = conf.Boolean("maximize");

        // Check if trailing whitespace should be trimmed from output
        TrimTrailing = conf.Boolean("trimOutput");

        // Check if the bottom header template should be used
        bool useBottomTemplate = conf.Boolean("htmlBottom");

        // Check if colors should be left out of the output
        SuppressColors = conf.Boolean("noColors");

        // Get path to HL console executable/DLL path
        string hlExe = conf.String("dllFile");

        // Get HL arguments
        string hlArgs = conf.String("dllArgs");

        // Get path to HL's directory
        string hlDir = conf.String("dllDir");

        // Get process id, if any, to attach to
        int procIdAttach = conf.Number("attachTo");

        // Get the delay in seconds before attaching to the HL console
        float startDelay = conf.Float("consoleHeight");

        // Get file location to output HL console to
        string outputTo = conf.String("outputTo");

        // Get text to send to the attached console
        runner.InputText = conf.String("input");

        // Get the HL console output method to use
        if (conf.Boolean("outputMethod"))
        {
            OutputMode = conf.String("outputMethod");
        }

        // Get HL console buffer height
        int hlBufferHeight = 0;
        if (conf.Boolean("bufferHeight"))
        {
            hlBufferHeight = conf.Number("bufferHeight");
        }

        #region Check if we're going to run HL
        // Check if user specified a path to HL console executable
        if (string.IsNullOrEmpty(hlExe) & procIdAttach <= 0)
        {
            PluginStart();
            StopRequested = true;
            return;  // End the application
        }
        #endregion

        #region Run checks on console usage
        // Check if HL console output mode is correct value
        if (OutputMode != Strings.outputMethod & OutputMode != Strings.outputMethod_STD & OutputMode != Strings.outputMethod_File) throw new Exception(Strings.Error_OutputInvalid);

        // Check if we're going to attach to a process, and we also have an executable file
        if (procIdAttach > 0 & !string.IsNullOrEmpty(hlExe)) throw new Exception(Strings.Error_BothExecutableAndAttach);

        // Check if no values for HL console file execution has taken place
        if (string.IsNullOrEmpty(outputTo)) outputTo = Strings.OutputFileLocation;  // If no value was given, use the default value for the file name
        #endregion

        #region Attach to process
        // Check if we're going to attach to a process
        if (procIdAttach > 0)
        {
            // Ensure the process runs in the same session as us
            int targetSession;
            // Attaching only works within one session, so a target in another session is refused
            // before any attach is tried.
            NativeMethods.ProcessIdToSessionId(procIdAttach, out targetSession);
            int ownSession;
            NativeMethods.ProcessIdToSessionId(Process.GetCurrentProcess().Id, out ownSession);

            if (targetSession != ownSession)
            {
                throw new Exception(string.Format(Strings.Error_AttachItself, procIdAttach));
            }
        }
        #endregion

        #region Send input to the attached console
        // Check if we're attaching to a process and have text to send to it
        if (procIdAttach > 0 && !string.IsNullOrEmpty(runner.InputText))
        {
            // Null out output file, as we're only sending input, we won't need to redirect it to file
            outputTo = null;

            // Send the text once the console is ready
            Task.Run(new Action(runner.Execute));
        }
        #endregion

        // Create process object
        try
        {
            Process procSub;

            if (procIdAttach > 0)
            {
                // Attach to process
                procSub = Process.GetProcessById(procIdAttach);
            }
            else
            {
                // Spawn HL console as new process
                procSub = new Process();

                // Check if the selected executable file exists, or that the directory exists plus the EXE file joined
                if (!File.Exists(hlExe) && !string.IsNullOrEmpty(hlDir) && File.Exists(Path.Combine(hlDir, hlExe)))
                {
                    // Use joined directory location and exe
                    procSub.StartInfo.FileName = Path.Combine(hlDir, hlExe);
                }
                else
                {
                    // Use the provided file as the exe
                    procSub.StartInfo.FileName = hlExe;
                }

                procSub.StartInfo.Arguments = hlArgs;  // Add provided arguments to start info

                // Check if directory path is not empty
                if (!string.IsNullOrEmpty(hlDir))
                {
                    procSub.StartInfo.WorkingDirectory = hlDir;
                }

                // Run process
                procSub.Start();
            }

            // Check if process has exited, trigger execution of a method - called <sender, e>
            procSub.EnableRaisingEvents = true;
            // The Exited event ends the monitor loop through StopRequested.
            procSub.Exited += procSub_Exited;

            // Wait before attaching to the console
            if (startDelay > 0f)
            {
                Console.WriteLine(Strings.Info_ResizingConsole, startDelay);
                // The delay is given in seconds and converted to milliseconds, so 1.5 waits 1500
                // ms.
                Thread.Sleep((int)(startDelay * 1000f));
            }

            // See if the process has loaded screen buffer
            bool procHasLoaded = false;
            // A process can have only one console attached, so this process gives up its own
            // before attaching to the target. Console calls after this point act on the target's
            // buffer.
            NativeMethods.FreeConsole();

            // Wait for 5 seconds for the process to load
            for (int i = 0; i < 100; i++)
            {
                if (NativeMethods.AttachConsole((uint)procSub.Id))
                {
                    procHasLoaded = true;
                    break;
                }
                Thread.Sleep(50);
            }

            if (!procHasLoaded)
            {
                // Spawn of the process didn't work. Query WMIC to try and find the process to attach to since it might have respawned (mainly HLDS 9870 on AMD cpus)
                List<int> moreProcs = new List<int>();
                // Child processes are tried next, in the order wmic lists them, with up to 100
                // attempts each at 10 ms apart.
                GetChildrenProcesses(procSub.Id, ref moreProcs);

                if (moreProcs.Count > 0)
                {
                    foreach (int mProc in moreProcs)
                    {
                        for (int i1 = 0; i1 < 100; i1++)
                        {
                            if (NativeMethods.AttachConsole((uint)mProc))
                            {
                                procHasLoaded = true;
                                break;
                            }
                            Thread.Sleep(10);
                        }

                        if (procHasLoaded)
                        {
                            break;
                        }
                    }
                }
            }

            // If we didn't find anything, throw typical error
            if (procHasLoaded == false)
            {
                throw new Exception(Strings.Error_FailedToAttach);
            }

            if (!string.IsNullOrEmpty(outputTo))
            {
                if (File.Exists(outputTo))
                {
                    File.Delete(outputTo);
                }
            }

            #region Execute modifications to HL console
            // Maximize the console window
            if (shouldMaximize)
            {
                if (procSub.MainWindowHandle == IntPtr.Zero || !NativeMethods.ShowWindow(procSub.MainWindowHandle, 3))
                {
                    string title = Console.Title;
                    Console.Title = Guid.NewGuid().ToString();
                    IntPtr hWnd = NativeMethods.FindWindow(null, Console.Title);

                    if (hWnd == IntPtr.Zero || !NativeMethods.ShowWindow(hWnd, 3))
                    {
                        // The window sizing is only the last resort, used when neither window
                        // handle can be maximized.
                        Console.SetWindowSize(Console.LargestWindowWidth, Console.LargestWindowHeight);
                    }
                    Console.Title = title;
                }
            }
            #endregion

            #region Modify local process console
            // Get the current console screen buffer handle
            IntPtr hctl_stdin = NativeMethods.GetStdHandle(-11);

            // Check if failure to get a valid handle to the console buffer
            if (hctl_stdin.ToInt32() == -1)
            {
                throw new Win32Exception();
            }

            // Detect if requested control+C
            Console.CancelKeyPress += Console_CancelKeyPress;

            // Get the console font information
            NativeMethods.ConsoleStartupInfo consoleFontInfo = new NativeMethods.ConsoleStartupInfo();
            consoleFontInfo.dwSize = (uint)Marshal.SizeOf(consoleFontInfo);
            NativeMethods.GetCurrentConsoleFontEx(hctl_stdin, false, ref consoleFontInfo);
            #endregion

            #region Output HL console to log
            // Setting Ready releases WriteText and WriteChar, which are waiting in a loop. It must
            // come after the attach so that input goes to the target's console.
            Ready = true;

            Stream outRedirectTo;
            if (!string.IsNullOrEmpty(outputTo))
            {
                // OpenOrCreate does not truncate an existing file. The earlier delete is what
                // starts each run with an empty file.
                outRedirectTo = new FileStream(outputTo, FileMode.OpenOrCreate);
            }
            else
            {
                // With no output file, lines are still formatted, but they go to a stream that is
                // thrown away.
                outRedirectTo = new MemoryStream();
            }

            using (Stream s = outRedirectTo)  // Create stream that is used to output HL console
            {
                using (StreamWriter outStream = new StreamWriter(s))  // Create object that is used to output HL console to stream
                {
                    #region Get current console screen buffer info object
                    // Get screen buffer and set the height of the rows to output
                    NativeMethods.ScreenBufferInfo csbi = NativeMethods.ScreenBufferInfo.Create();
                    NativeMethods.GetConsoleScreenBufferInfo(hctl_stdin, ref csbi);

                    // Update console buffer height for HL console manager
                    short consoleBufferHeight = (short)(hlBufferHeight >= 0 ? hlBufferHeight : csbi.srWindow.Top);

                    // Trust the user (if negative value was given, we need to get the current top, but offset by the negative value)
                    if (hlBufferHeight < 0)
                    {
                        // A negative height is an offset back from the cursor row. For example,
                        // cursor row 30 and -5 gives 25.
                        consoleBufferHeight = (short)(Console.CursorTop + (hlBufferHeight));
                    }

                    // Verify we have a positive value
                    if (consoleBufferHeight < 0)
                    {
                        consoleBufferHeight = csbi.srWindow.Top;
                    }

                    // Get console information
                    Palette = csbi.colorTable;
                    DefaultBackground = GetBackgroundColor(csbi.wAttributes);       // Default background color on HL console
                    DefaultForeground = GetForegroundColor(csbi.wAttributes);       // Default text color in HL console

                    // Update completion suffix color on SolneZa page
                    string writeSuffixColor = string.Format("<b>&nbsp;&nbsp;&nbsp;&nbsp;</b><span style=\"color:#{0:X2}{1:X2}{2:X2}; background-color:#{0:X2}{1:X2}{2:X2}; font-weight:bold;\">&nbsp;Suffix&nbsp;</span><br />", DefaultBackground.R, DefaultBackground.G, DefaultBackground.B, DefaultBackground.A);

                    // Check if display colors disabled
                    if (SuppressColors)
                    {
                        // Remove output string for outputting suffix
                        writeSuffixColor = string.Empty;
                    }

                    // Write the header for the dumped console output
                    if (OutputMode == Strings.outputMethod_STD)
                    {
                        if (useBottomTemplate)
                        {
                            outStream.WriteLine(string.Format(Strings.boilerPlate_Info_HTML_Bottom, writeSuffixColor, DefaultForeground.R, DefaultForeground.G, DefaultForeground.B, DefaultForeground.A, (string.IsNullOrEmpty(consoleFontInfo.FaceName) ? Strings.Info_UnknownProcess : consoleFontInfo.FaceName), consoleFontInfo.dwFontSize.Y));
                        }
                        else
                        {
                            outStream.WriteLine(string.Format(Strings.boilerPlate_Info_TOP, writeSuffixColor, DefaultForeground.R, DefaultForeground.G, DefaultForeground.B, DefaultForeground.A, (string.IsNullOrEmpty(consoleFontInfo.FaceName) ? Strings.Info_UnknownProcess : consoleFontInfo.FaceName), consoleFontInfo.dwFontSize.Y));
                        }
                    }

                    // Get console top position for beginning of data to track
                    short consoleTop = (short)((Console.CursorTop + (Console.CursorLeft > 0 ? 1 : 0)) - consoleBufferHeight);  // Get current cursor position to determine where the console output should start and end at

                    // Check for negative value
                    if (hlBufferHeight < 0)
                    {
                        consoleTop = (short)Console.CursorTop;  // Trust the user
                    }

                    // Get console HL preamble to start outputting from
                    ScreenLine consoleBuffer = FetchNewConsoleBuffer(hctl_stdin, consoleBufferHeight, consoleTop);

                    int checkerCursorTop = Console.CursorTop;
                    int OutputterCursorTop = Console.CursorTop;
                    #endregion

                    #region Write pre-amble console buffer
                    // Colour and text are split by the same buffer width so that index i of both
                    // lists describes the same row; OutputHL2Page relies on that pairing.
                    List<ushort[]> lstColors = new List<ushort[]>(LineWrapper.SplitColorCollection(consoleBuffer.Attributes, Console.BufferWidth));
                    List<string> lstContents = new List<string>(LineWrapper.SplitStringIntoDividants(consoleBuffer.Text.ToString(), Console.BufferWidth));

                    // Output previous content
                    for (int i2 = 0; i2 < lstContents.Count; i2++)
                    {
                        OutputHL2Page(ScreenLine.Create(lstColors[i2], lstContents[i2]), outStream);
                    }
                    outStream.Flush();
                    #endregion

                    #region Monitor console changes
                    // Check if output should be flushed periodically
                    ShouldFlush = (OutputMode == Strings.outputMethod_STD);

                    // Set stopwatch
                    Stopwatch sw = Stopwatch.StartNew();

                    // Check existing
                    ScreenBuffer lastRead = null;
                    while (StopRequested == false)
                    {
                        // Check if top position has changed
                        if (OutputterCursorTop > checkerCursorTop)
                        {
                            Thread.Sleep(50);

                            // Get content and process to console
                            ScreenLine newBuffer = FetchNewConsoleBuffer(hctl_stdin, (short)checkerCursorTop, (short)OutputterCursorTop);

                            // Swap checker to new value limits
                            checkerCursorTop = OutputterCursorTop;

                            // Update cursor tracking variables based on console data
                            OutputterCursorTop = Console.CursorTop;

                            lstColors = new List<ushort[]>(LineWrapper.SplitColorCollection(newBuffer.Attributes, Console.BufferWidth));  // Split the color data into chunks of one console row
                            lstContents = new List<string>(LineWrapper.SplitStringIntoDividants(newBuffer.Text.ToString(), Console.BufferWidth));  // Split the content string into chunks of one console row

                            // Output new content
                            for (int i1 = 0; i1 < lstContents.Count; i1++)
                            {
                                OutputHL2Page(ScreenLine.Create(lstColors[i1], lstContents[i1]), outStream);
                            }
                        }
                        // Check if cursor has hit the end of the buffer - if it has, compare the visible window contents
                        else if (Console.BufferHeight - 1 == Console.CursorTop)
                        {
                            if (lastRead == null)
                            {
                                lastRead = FetchNewConsoleBuffer(hctl_stdin);
                            }
                            else
                            {
                                ScreenBuffer next = FetchNewConsoleBuffer(hctl_stdin);

                                // Compare current buffer with latest buffer
                                if (next.GetText().Equals(lastRead.GetText()) == false)
                                {
                                    // Split new buffer data
                                    List<ushort[]> cSndSplitColors = new List<ushort[]>(LineWrapper.SplitColorCollection(next.GetAttributes(), Console.BufferWidth));
                                    List<string> cSndSplitContents = new List<string>(LineWrapper.SplitStringIntoDividants(next.GetText().ToString(), Console.BufferWidth));

                                    // Prepare to find crossover point between the last read contents and new contents
                                    string tString = lastRead.GetText().ToString();
                                    List<string> tLastContents = new List<string>();
                                    List<ushort[]> tLastColors = new List<ushort[]>();

                                    // Find contents the top chunk where it was found in new contents
                                    for (int i = cSndSplitContents.Count - 1; i >= 0; i--)
                                    {
                                        // The remaining rows are joined without separators, so a
                                        // match can also straddle row boundaries of the previous
                                        // read.
                                        string testContents = string.Join(string.Empty, cSndSplitContents);

                                        // Check if we found new content in the last read
                                        if (tString.IndexOf(testContents) != -1)
                                        {
                                            // Output new contents
                                            for (int i1 = 0; i1 < tLastContents.Count; i1++)
                                            {
                                                OutputHL2Page(ScreenLine.Create(tLastColors[i1], tLastContents[i1]), outStream);
                                            }

                                            break;  // End latest output search
                                        }

                                        // Insert last out
                                        tLastContents.Insert(0, cSndSplitContents[i]);
                                        tLastColors.Insert(0, cSndSplitColors[i]);

                                        // Remove item from new read
                                        cSndSplitContents.RemoveAt(i);
                                        cSndSplitColors.RemoveAt(i);
                                    }

                                    // Move last read to this read
                                    lastRead = next;
                                }
                            }
                        }
                        else
                        {
                            OutputterCursorTop = Console.CursorTop;
                        }

                        // Check if we should flush
                        if (sw.ElapsedMilliseconds > 100 && ShouldFlush)
                        {
                            outStream.Flush();
                            ShouldFlush = (OutputMode == Strings.outputMethod_STD);
                            sw.Restart();
                        }

                        // Check if screen buffer was cleared
                        if (OutputterCursorTop < checkerCursorTop && shouldBottomAlign)
                        {
                            checkerCursorTop = OutputterCursorTop;
                        }

                        // The polling interval bounds both CPU use and delay. Each pass reads the
                        // console at most once.
                        Thread.Sleep(25);
                    }
                    #endregion

                    #region Ensure we output final console data
                    if (OutputMode == Strings.outputMethod_STD)
                    {
                        // Close off final HTML tags
                        outStream.WriteLine(Strings.boilerPlate_finalHL);
                    }
                    #endregion
                }
            }
            #endregion
        }
        catch (Exception exc)
        {
            // Logs next to the assembly, then rethrows so the caller still sees the failure.
            System.IO.File.WriteAllText(System.Reflection.Assembly.GetExecutingAssembly().Location.Replace(".dll", ".log"), exc.ToString());
            throw;
        }
    }

    /// <summary>
    /// Method to convert the background flags from Windows API over to a Color
    /// </summary>
    /// <param name="number">Integer containing interpreted flags from the screen buffer information structure</param>
    /// <returns>Color</returns>
    public static Color GetBackgroundColor(short number)
    {
        // Convert flag to integer
        NativeMethods.AttributeFlags colorData = (NativeMethods.AttributeFlags)(ushort)number;

        // Run through each possibility and add one
        int returnThis = 0;
        if ((colorData & NativeMethods.AttributeFlags.BACKGROUND_RED) == NativeMethods.AttributeFlags.BACKGROUND_RED)
        {
            returnThis += (int)NativeMethods.AttributeFlags.BACKGROUND_RED;
        }

        if ((colorData & NativeMethods.AttributeFlags.BACKGROUND_GREEN) == NativeMethods.AttributeFlags.BACKGROUND_GREEN)
        {
            returnThis += (int)NativeMethods.AttributeFlags.BACKGROUND_GREEN;
        }

        if ((colorData & NativeMethods.AttributeFlags.BACKGROUND_BLUE) == NativeMethods.AttributeFlags.BACKGROUND_BLUE)
        {
            returnThis += (int)NativeMethods.AttributeFlags.BACKGROUND_BLUE;
        }
        // Background bits sit four bits higher than foreground bits, so dividing by 16 gives a
        // palette index of 0 to 7. The intensity bit is ignored, so the bright half of the
        // 16-entry palette is never chosen.
        returnThis /= 16;

        return Palette[returnThis].toColor();
    }

    /// <summary>
    /// Method to convert the foreground flags from Windows API over to a Color
    /// </summary>
    /// <param name="number">Integer containing interpreted flags from the screen buffer information structure</param>
    /// <returns>Color</returns>
    public static Color GetForegroundColor(short number)
    {
        // Convert flag to integer
        NativeMethods.AttributeFlags colorData = (NativeMethods.AttributeFlags)(ushort)number;

        // Run through each possibility and add one
        int returnThis = 0;
        if ((colorData & NativeMethods.AttributeFlags.FOREGROUND_RED) == NativeMethods.AttributeFlags.FOREGROUND_RED)
        {
            returnThis += (int)NativeMethods.AttributeFlags.FOREGROUND_RED;
        }

        if ((colorData & NativeMethods.AttributeFlags.FOREGROUND_GREEN) == NativeMethods.AttributeFlags.FOREGROUND_GREEN)
        {
            returnThis += (int)NativeMethods.AttributeFlags.FOREGROUND_GREEN;
        }

        if ((colorData & NativeMethods.AttributeFlags.FOREGROUND_BLUE) == NativeMethods.AttributeFlags.FOREGROUND_BLUE)
        {
            returnThis += (int)NativeMethods.AttributeFlags.FOREGROUND_BLUE;
        }

        // Only the red, green and blue bits are used, so the index stays in 0 to 7. Intensity does
        // not select the bright palette entries.
        return Palette[returnThis].toColor();
    }
    #endregion

    #region Private events
    private static void PluginStart()
    {
        Console.WriteLine();
        Console.WriteLine(Strings.Info_TCBanner);
        Console.WriteLine(Strings.Info_StartNotice);
        Console.WriteLine(Strings.Info_StartInstructions);
        Console.WriteLine(Strings.Info_WarnBeforeUse);
        Console.WriteLine();
        Console.WriteLine(Strings.Info_QuickModeSkip);
        Console.WriteLine(Strings.Info_QuickModeArgs);
        Console.WriteLine();
        Console.WriteLine(Strings.Info_SampleExecL4D);
        Console.WriteLine(Strings.Info_SampleExec_L4D);
        Console.WriteLine(Strings.Info_SampleExecGarrysMod);
        Console.WriteLine(Strings.Info_SampleExec_CallOfDuty4_TS3);
        Console.WriteLine(Strings.Info_SampleExecCSSOrig);
        Console.WriteLine(Strings.Info_SampleExecAdvBuyMenus);
        Console.WriteLine(Strings.Info_SampleExec_CallOfDuty4_MW_CustomMaps);
        Console.WriteLine(Strings.Info_SampleExec_CallOfDuty_MW2);
        Console.WriteLine();
        Console.WriteLine(Strings.Info_HighPerfMethod);
        Console.WriteLine(Strings.Info_HighPerfCommand);
        Console.WriteLine();
    }
    #endregion

    // Event method to stop running the output of HL console
    static void procSub_Exited(object sender, EventArgs e)
    {
        StopRequested = true;
    }

    // Event to catch when CTRL+C was pressed
    static void Console_CancelKeyPress(object sender, ConsoleCancelEventArgs e)
    {
        // Flag that we didn't want to exit just yet
        e.Cancel = true;
    }

    private static ScreenLine FetchConsoleRow(IntPtr hctl_stdin, short consoleTop, short cellCount)
    {
        // Get the number of cells to read (a whole row if none was given)
        uint charRead = (uint)(cellCount == -1 ? Console.BufferWidth : cellCount);
        StringBuilder charsBuffer = new StringBuilder((Int32)charRead);

        NativeMethods.Coord start = new NativeMethods.Coord();

        // Ensure we have the correct row
        start.X = (short)0;
        start.Y = consoleTop;

        // Init color array and assign to chars
        ushort[] colorsRead = new ushort[(Int32)charRead];

        // Get console characters
        uint read;
        if (!NativeMethods.ReadConsoleOutputCharacter(hctl_stdin, charsBuffer, charRead, start, out read))
            throw new Win32Exception();

        // Get current console colors
        if (!NativeMethods.ReadConsoleOutputAttribute(hctl_stdin, colorsRead, charRead, start, out read))
            throw new Win32Exception();

        // If the text is shorter than the color data, fall back to the full text
        try
        {
            // The text is clipped to the number of colour cells so the text and the attributes
            // stay the same length. If the text is shorter, Substring throws and the full text is
            // used instead.
            return ScreenLine.Create(colorsRead, charsBuffer.ToString().Substring(0, colorsRead.Length));
        }
        catch
        {
            return ScreenLine.Create(colorsRead, charsBuffer.ToString());
        }
    }

    private static ScreenLine FetchNewConsoleBuffer(IntPtr hctl_stdin, short startRow, short endRow)
    {
        // Read every cell of the rows between the start and end row
        uint pcRows = (uint)(Console.BufferWidth * (endRow - startRow));

        // Assign rows appropriately
        StringBuilder charsBuffer = new StringBuilder((Int32)pcRows);

        NativeMethods.Coord start = new NativeMethods.Coord();

        // Ensure we have the correct row
        start.X = (short)0;
        start.Y = startRow;

        // Init color array and assign to chars
        ushort[] colorsRead = new ushort[(Int32)pcRows];

        // Get console characters
        uint read;
        if (!NativeMethods.ReadConsoleOutputCharacter(hctl_stdin, charsBuffer, pcRows, start, out read))
            throw new Win32Exception();

        // Get current console colors
        if (!NativeMethods.ReadConsoleOutputAttribute(hctl_stdin, colorsRead, pcRows, start, out read))
            throw new Win32Exception();

        // If the text is shorter than the color data, fall back to the full text
        try
        {
            return ScreenLine.Create(colorsRead, charsBuffer.ToString().Substring(0, colorsRead.Length));
        }
        catch
        {
            return ScreenLine.Create(colorsRead, charsBuffer.ToString());
        }
    }

    private static ScreenBuffer FetchConsoleBufferFromTop(IntPtr hctl_stdin)
    {
        // Get screen buffer information
        NativeMethods.ScreenBufferInfo FreshConsoleInfo = NativeMethods.ScreenBufferInfo.Create();
        NativeMethods.GetConsoleScreenBufferInfo(hctl_stdin, ref FreshConsoleInfo);

        // Read from the top of the buffer down to the bottom of the window
        uint pcRows = (uint)(FreshConsoleInfo.srWindow.Bottom * Console.BufferWidth);
        StringBuilder charsBuffer = new StringBuilder((Int32)pcRows);

        NativeMethods.Coord start = new NativeMethods.Coord();

        // Ensure we have the correct row
        start.X = (short)0;
        start.Y = (short)0;

        // Init color array and assign to chars
        var colorsRead = new ushort[(Int32)pcRows];

        // Get console characters and color data
        uint read;
        if (!NativeMethods.ReadConsoleOutputCharacter(hctl_stdin, charsBuffer, pcRows, start, out read))
            throw new Win32Exception();

        if (!NativeMethods.ReadConsoleOutputAttribute(hctl_stdin, colorsRead, pcRows, start, out read))
            throw new Win32Exception();

        if (charsBuffer.Length > colorsRead.Length)
        {
            charsBuffer.Remove(colorsRead.Length, charsBuffer.Length - colorsRead.Length);
        }

        return ScreenBuffer.Create(ref colorsRead, ref charsBuffer);
    }

    private static ScreenBuffer FetchNewConsoleBuffer(IntPtr hctl_stdin)
    {
        // Get screen buffer information
        NativeMethods.ScreenBufferInfo FreshConsoleInfo = NativeMethods.ScreenBufferInfo.Create();
        NativeMethods.GetConsoleScreenBufferInfo(hctl_stdin, ref FreshConsoleInfo);

        // Read the visible window of the console
        uint pcRows = (uint)((FreshConsoleInfo.srWindow.Bottom - FreshConsoleInfo.srWindow.Top) * Console.BufferWidth);
        StringBuilder charsBuffer = new StringBuilder((Int32)pcRows);

        NativeMethods.Coord start = new NativeMethods.Coord();

        // Start at the top left of the window
        start.X = FreshConsoleInfo.srWindow.Left;
        start.Y = FreshConsoleInfo.srWindow.Top;

        // Init color array and assign to chars
        var colorsRead = new ushort[(Int32)pcRows];

        // Get console characters and color data
        uint read;
        if (!NativeMethods.ReadConsoleOutputCharacter(hctl_stdin, charsBuffer, pcRows, start, out read))
            throw new Win32Exception();

        if (!NativeMethods.ReadConsoleOutputAttribute(hctl_stdin, colorsRead, pcRows, start, out read))
            throw new Win32Exception();

        if (charsBuffer.Length > colorsRead.Length)
        {
            charsBuffer.Remove(colorsRead.Length, charsBuffer.Length - colorsRead.Length);
        }

        return ScreenBuffer.Create(ref colorsRead, ref charsBuffer);
    }

    #region Child process
    // Method to dig deeper into WMIC and find spawned process
    private static void GetChildrenProcesses(int PID, ref List<int> c)
    {
        Process process = new Process();
        try
        {
            process.StartInfo.FileName = "wmic.exe";
            process.StartInfo.Arguments = String.Format("process where (ParentProcessId={0}) get Caption,ProcessId", PID);
            process.StartInfo.RedirectStandardOutput = true;
            process.StartInfo.UseShellExecute = false;
            process.StartInfo.CreateNoWindow = true;
            process.Start();

            string outp = process.StandardOutput.ReadToEnd();
            // Reads all output before waiting for exit, so a full output pipe cannot block the
            // child process.
            process.WaitForExit();

            // Matches lines that end in a process id. The search recurses into each match, so
            // grandchildren are collected as well, depth first.
            Regex rgx = new System.Text.RegularExpressions.Regex("(?<proc>[a-z].*)\\s+(?<id>\\d+)$");
            foreach (var line in outp.Split('\n'))
            {
                Match match = rgx.Match(line);
                if (match.Success)
                {
                    int x = Convert.ToInt32(match.Groups["id"].Value);
                    c.Add(x);
                    GetChildrenProcesses(x, ref c);
                }
            }
        }
        finally
        {
            process.Dispose();
        }
    }

    // Method to write a line of console contents to the output
    static void OutputHL2Page(ScreenLine inBuff, StreamWriter outStream)
    {
        // Check what method of output we're using
        if (OutputMode == Strings.outputMethod_STD)
        {
            outStream.WriteLine(inBuff.ToHtml(false));  // Output content as HTML (with colors)
        }
        else if (OutputMode == Strings.outputMethod)
        {
            // Output as plain text
            outStream.WriteLine(inBuff.Text.TrimEnd());
        }
        else if (OutputMode == Strings.outputMethod_File)
        {
            outStream.WriteLine(inBuff.ToAnsiString());  // Alternate way to output content (with colors)
            // The line break tag comes after the newline, so it ends up at the start of the next
            // line in the file.
            outStream.Write("<br />");
        }

        // Flag that there is output to flush
        ShouldFlush = true;
    }
    #endregion

    #region Class properties

    private sealed class BackgroundRunner
    {
        public string InputText;

        /// <summary>
        /// Runs on a worker thread. It blocks until the console is Ready, then types the text and
        /// exits.
        /// </summary>
        internal void Execute()
        {
            WriteText(InputText, true);
        }
    }

    public sealed class ScreenLine
    {
        public ushort[] Attributes;
        public string Text;

        #region Static Methods

        public static ScreenLine Create(ushort[] _colors, string _content)
        {
            return new ScreenLine() { Attributes = _colors, Text = _content };
        }

        #endregion

        #region Methods

        public string ToHtml(bool multiLine)
        {
            // Create string builder to insert html into
            StringBuilder rValue;

            if (multiLine)
            {
                rValue = new StringBuilder("<pre style=\"white-space: pre-wrap; word-wrap:break-word; padding-left:8px; padding-right: 5px;\"><code style=\"white-space: pre-wrap; word-wrap:break-word;\">");
            }
            else
            {
                rValue = new StringBuilder("<code style=\"white-space: pre-wrap; word-wrap:break-word;\">");
            }

            // Record initial length
            int initialSize = rValue.Length;

            // Create string to track style
            string lastStyle = string.Empty;

            // Check if we will trim ending results
            string tmpTrimmed = (ConsoleMirror.TrimTrailing ? Text.TrimEnd() : Text);

            // Check if we trimmed content and had stuff to begin with
            if (tmpTrimmed == string.Empty && Text != string.Empty)
            {
                tmpTrimmed = "&nbsp;";
            }

            // The loop runs over the trimmed length but indexes Text and Attributes. This assumes
            // Attributes has at least as many entries as the trimmed text.
            for (int i = 0; i < tmpTrimmed.Length; i++)
            {
                // Create a variable to check if this is a new style
                string checkStyle = ConvertColorToHTML(Attributes[i]);

                // Check if we actually need to update the HTML
                if (lastStyle != checkStyle)
                {
                    // Since we have style, make sure we add a marker before this
                    if (rValue.Length > initialSize)
                    {
                        rValue.Append("</span>");
                    }

                    // Append the style
                    rValue.AppendFormat("<span style='{0}'>", checkStyle);
                    lastStyle = checkStyle;
                }

                // Write character to HTML
                if (Text[i] == (char)32)
                {
                    // White space
                    rValue.Append("&nbsp;");
                }
                else
                {
                    // Actual output
                    rValue.Append(HttpUtility.HtmlEncode(Text[i]));
                }
            }

            // Write ending tag
            if (rValue.Length > initialSize)
            {
                rValue.Append("</span>");
            }

            // Close code block
            if (multiLine)
            {
                rValue.Append("</code></pre>");
            }
            else
            {
                rValue.Append("</code>");
            }

            // Return value
            return rValue.ToString();
        }

        public string ToAnsiString()
        {
            // Create string builder to insert the tagged text into
            StringBuilder rValue = new StringBuilder();

            // Record initial length
            int initialSize = rValue.Length;

            // Create string to track style
            string lastStyle = string.Empty;

            // Check if we will trim ending results
            string tmpTrimmed = (ConsoleMirror.TrimTrailing ? Text.TrimEnd() : Text);

            // Check if we trimmed content and had stuff to begin with
            if (tmpTrimmed == string.Empty && Text != string.Empty)
            {
                tmpTrimmed = "&nbsp;";
            }

            for (int i = 0; i < tmpTrimmed.Length; i++)
            {
                // Create a variable to check if this is a new style
                string checkStyle = ConvertColorToDisplay(Attributes[i]);

                // Check if we actually need to update the style
                if (lastStyle != checkStyle)
                {
                    // Since we have style, make sure we add a marker before this
                    if (rValue.Length > initialSize)
                    {
                        // Brackets are written as HTML entities, so the tags show as literal text
                        // in a page.
                        rValue.Append("&#91;/color&#93;</span>");
                    }

                    // Append the style
                    rValue.Append(checkStyle);
                    lastStyle = checkStyle;
                }

                // Write character
                if (Text[i] == (char)32)
                {
                    // White space
                    rValue.Append(" ");
                }
                else
                {
                    // Actual output
                    rValue.Append(Text[i]);
                }
            }

            // Write ending tag
            if (rValue.Length > initialSize)
            {
                // Only the closing tag is written here. The format arguments are unused.
                rValue.AppendFormat("&#91;/color&#93;", ConsoleMirror.DefaultBackground.R, ConsoleMirror.DefaultBackground.G, ConsoleMirror.DefaultBackground.B);
            }

            // Return value
            return rValue.ToString();
        }

        #endregion

        private string ConvertColorToHTML(ushort colorData)
        {
            // Create return string
            string rValue = string.Empty;
            string thisGradient = string.Empty;
            bool useComboColors = false;
            Color bcolors;
            Color fcolors;

            // Check if alignment is black (eg, this is default color)
            NativeMethods.AttributeFlags check = (NativeMethods.AttributeFlags)colorData;

            // Attribute 0 is treated as the console default and uses the default pair instead of
            // palette entry 0 on palette entry 0.
            if ((ushort)check == ushort.MinValue)
            {
                // Use the console's default colors
                bcolors = ConsoleMirror.DefaultBackground;
                fcolors = ConsoleMirror.DefaultForeground;
                useComboColors = true;
            }
            else
            {
                bcolors = GetBackgroundColor((short)colorData);
                fcolors = ConsoleMirror.GetForegroundColor((short)colorData);

                // Check if gradient
                if ((check & NativeMethods.AttributeFlags.FOREGROUND_INTENSITY) == NativeMethods.AttributeFlags.FOREGROUND_INTENSITY)
                {
                    thisGradient = "background:linear-gradient(to bottom, rgb(255,255,255) 0%,rgb(255,255,255) 45%,rgb(102,102,102) 46%,rgb(120,120,120) 53%,rgb(120,120,120) 54%,rgb(68,68,68) 55%,rgb(68,68,68) 100%);";
                }

                // Check if background color values are equal to default background color
                if (bcolors.R == ConsoleMirror.DefaultBackground.R && bcolors.G == ConsoleMirror.DefaultBackground.G && bcolors.B == ConsoleMirror.DefaultBackground.B)
                {
                    useComboColors = true;
                }
            }

            // Leave the background out if it's the default or colors are suppressed
            if (useComboColors || SuppressColors)
            {
                rValue = string.Format("color:#{0:X2}{1:X2}{2:X2};{3} ", fcolors.R, fcolors.G, fcolors.B, thisGradient);
            }
            else
            {
                // Update HTML with colors
                rValue = string.Format("color:#{0:X2}{1:X2}{2:X2}; background-color:#{4:X2}{5:X2}{6:X2};{3} ", fcolors.R, fcolors.G, fcolors.B, thisGradient, bcolors.R, bcolors.G, bcolors.B);
            }

            // Return HTML string
            return rValue;
        }

        private string ConvertColorToDisplay(ushort colorData)
        {
            // Create return string
            string rValue = string.Empty;
            bool useComboColors = false;
            Color bcolors;
            Color fcolors;

            // Check if alignment is black (eg, this is default color)
            NativeMethods.AttributeFlags check = (NativeMethods.AttributeFlags)colorData;

            if ((ushort)check == ushort.MinValue)
            {
                // Use the console's default colors
                bcolors = ConsoleMirror.DefaultBackground;
                fcolors = ConsoleMirror.DefaultForeground;
                useComboColors = true;
            }
            else
            {
                bcolors = GetBackgroundColor((short)colorData);
                fcolors = ConsoleMirror.GetForegroundColor((short)colorData);

                // Check if background color values are equal to default background color
                if (bcolors.R == ConsoleMirror.DefaultBackground.R && bcolors.G == ConsoleMirror.DefaultBackground.G && bcolors.B == ConsoleMirror.DefaultBackground.B)
                {
                    useComboColors = true;
                }
            }

            // Use the default background if it matches or colors are suppressed
            if (useComboColors || SuppressColors)
            {
                // The tag holds only the foreground colour. The background arguments are unused.
                rValue = string.Format("&#91;color=#{0:X2}{1:X2}{2:X2}&#93;", fcolors.R, fcolors.G, fcolors.B, ConsoleMirror.DefaultBackground.R, ConsoleMirror.DefaultBackground.G, ConsoleMirror.DefaultBackground.B);
            }
            else
            {
                // Update tag with colors
                rValue = string.Format("&#91;color=#{0:X2}{1:X2}{2:X2}&#93;", fcolors.R, fcolors.G, fcolors.B, bcolors.R, bcolors.G, bcolors.B);
            }

            // Return tag string
            return rValue;
        }

        private static ConsoleColor CalculateClosestColor(byte R, byte G, byte B)
        {
            // Settings
            double smallestDistance = double.MaxValue;
            double distance;
            ConsoleColor currentValue = ConsoleColor.Black;    // Default color to not wind up with a compile error for not returning on all execution trails

            // Ref values
            double refR = R;
            double refG = G;
            double refB = B;

            // Loop each console colour
            foreach (ConsoleColor consoleColor in Enum.GetValues(typeof(ConsoleColor)))
            {
                // Get color from enum
                string color = Enum.GetName(typeof(ConsoleColor), consoleColor);

                // Fix for gray only getting DarkGray for some reason
                System.Drawing.Color mColor = System.Drawing.Color.FromName(color == "Gray" ? "LightGray" : color);

                // This is the squared distance in RGB space, and the nearest colour wins. Ties
                // keep the earlier enum value.
                distance = Math.Pow((double)mColor.R - refR, 2) + Math.Pow(mColor.G - refG, 2) + Math.Pow(mColor.B - refB, 2);

                // Check if we're better than from previous
                if (distance == 0)
                {
                    return consoleColor;  // Quick return, as it's the same for us
                }
                else if (distance < smallestDistance)
                {
                    smallestDistance = distance;
                    currentValue = consoleColor;
                }
            }

            // Return minimum difference color value
            return currentValue;
        }
    }

    public sealed class ScreenBuffer
    {
        private ushort[] colorData;
        private StringBuilder theContent;

        #region Class Methods
        public ushort[] GetAttributes()
        {
            return this.colorData;
        }

        public void SetAttributes(ushort[] value)
        {
            colorData = value;
        }


        public StringBuilder GetText()
        {
            return this.theContent;
        }

        public void SetText(StringBuilder value)
        {
            this.theContent = value;
        }

        #endregion

        /// <summary>
        /// Stores the given array and builder as they are, without copying. Later changes to either
        /// one show through.
        /// </summary>
        public static ScreenBuffer Create(ref ushort[] _colors, ref StringBuilder _content)
        {
            // Set values
            ScreenBuffer rClass = new ScreenBuffer();
            rClass.SetAttributes(_colors);
            rClass.SetText(_content);

            // Return complete class
            return rClass;
        }
    }
    #endregion
}
