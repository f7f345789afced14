/*
 * Holds the module's fixed identifier string as a compile-time constant.
 */
namespace SolneZa.QuickLogin
{
    public class ModuleDef
    {

        public const string ModuleId = "0c4644a9-b5a6-4099-9732-681345b7d832";

    }
}
