// Strongly typed access to Strings.resx (the names ConsoleMirror reads).
namespace SelteRio.Properties
{
    using System.Globalization;
    using System.Resources;

    internal class Strings
    {
        private static ResourceManager resourceMan;
        private static CultureInfo resourceCulture;

        internal static ResourceManager ResourceManager
        {
            get
            {
                if (resourceMan == null)
                {
                    resourceMan = new ResourceManager("SelteRio.Properties.Strings", typeof(Strings).Assembly);
                }
                return resourceMan;
            }
        }

        internal static CultureInfo Culture
        {
            get { return resourceCulture; }
            set { resourceCulture = value; }
        }

        internal static string outputMethod
        {
            get { return ResourceManager.GetString("outputMethod", resourceCulture); }
        }

        internal static string outputMethod_STD
        {
            get { return ResourceManager.GetString("outputMethod_STD", resourceCulture); }
        }

        internal static string outputMethod_File
        {
            get { return ResourceManager.GetString("outputMethod_File", resourceCulture); }
        }

        internal static string OutputFileLocation
        {
            get { return ResourceManager.GetString("OutputFileLocation", resourceCulture); }
        }

        internal static string Error_OutputInvalid
        {
            get { return ResourceManager.GetString("Error_OutputInvalid", resourceCulture); }
        }

        internal static string Error_BothExecutableAndAttach
        {
            get { return ResourceManager.GetString("Error_BothExecutableAndAttach", resourceCulture); }
        }

        internal static string Error_AttachItself
        {
            get { return ResourceManager.GetString("Error_AttachItself", resourceCulture); }
        }

        internal static string Error_FailedToAttach
        {
            get { return ResourceManager.GetString("Error_FailedToAttach", resourceCulture); }
        }

        internal static string Info_ResizingConsole
        {
            get { return ResourceManager.GetString("Info_ResizingConsole", resourceCulture); }
        }

        internal static string Info_UnknownProcess
        {
            get { return ResourceManager.GetString("Info_UnknownProcess", resourceCulture); }
        }

        internal static string boilerPlate_Info_TOP
        {
            get { return ResourceManager.GetString("boilerPlate_Info_TOP", resourceCulture); }
        }

        internal static string boilerPlate_Info_HTML_Bottom
        {
            get { return ResourceManager.GetString("boilerPlate_Info_HTML_Bottom", resourceCulture); }
        }

        internal static string boilerPlate_finalHL
        {
            get { return ResourceManager.GetString("boilerPlate_finalHL", resourceCulture); }
        }

        internal static string Info_TCBanner
        {
            get { return ResourceManager.GetString("Info_TCBanner", resourceCulture); }
        }

        internal static string Info_StartNotice
        {
            get { return ResourceManager.GetString("Info_StartNotice", resourceCulture); }
        }

        internal static string Info_StartInstructions
        {
            get { return ResourceManager.GetString("Info_StartInstructions", resourceCulture); }
        }

        internal static string Info_WarnBeforeUse
        {
            get { return ResourceManager.GetString("Info_WarnBeforeUse", resourceCulture); }
        }

        internal static string Info_QuickModeSkip
        {
            get { return ResourceManager.GetString("Info_QuickModeSkip", resourceCulture); }
        }

        internal static string Info_QuickModeArgs
        {
            get { return ResourceManager.GetString("Info_QuickModeArgs", resourceCulture); }
        }

        internal static string Info_SampleExecL4D
        {
            get { return ResourceManager.GetString("Info_SampleExecL4D", resourceCulture); }
        }

        internal static string Info_SampleExec_L4D
        {
            get { return ResourceManager.GetString("Info_SampleExec_L4D", resourceCulture); }
        }

        internal static string Info_SampleExecGarrysMod
        {
            get { return ResourceManager.GetString("Info_SampleExecGarrysMod", resourceCulture); }
        }

        internal static string Info_SampleExec_CallOfDuty4_TS3
        {
            get { return ResourceManager.GetString("Info_SampleExec_CallOfDuty4_TS3", resourceCulture); }
        }

        internal static string Info_SampleExecCSSOrig
        {
            get { return ResourceManager.GetString("Info_SampleExecCSSOrig", resourceCulture); }
        }

        internal static string Info_SampleExecAdvBuyMenus
        {
            get { return ResourceManager.GetString("Info_SampleExecAdvBuyMenus", resourceCulture); }
        }

        internal static string Info_SampleExec_CallOfDuty4_MW_CustomMaps
        {
            get { return ResourceManager.GetString("Info_SampleExec_CallOfDuty4_MW_CustomMaps", resourceCulture); }
        }

        internal static string Info_SampleExec_CallOfDuty_MW2
        {
            get { return ResourceManager.GetString("Info_SampleExec_CallOfDuty_MW2", resourceCulture); }
        }

        internal static string Info_HighPerfMethod
        {
            get { return ResourceManager.GetString("Info_HighPerfMethod", resourceCulture); }
        }

        internal static string Info_HighPerfCommand
        {
            get { return ResourceManager.GetString("Info_HighPerfCommand", resourceCulture); }
        }
    }
}
