// Stand-in for combit List & Label's enumerations: the members the program names. Where the
// program also passes a raw number for a member, that number is the member's value.
using System;

namespace combit.Reporting
{
    public enum LlProject { List = 1 }

    [Flags]
    public enum LlPrintMode { Direct = 1, ShowFileMenu = 512, Export = 2048 }

    public enum LlBoxType { StandardWait = 6 }

    public enum LlOptionString { ExportsAllowed = 18, ExportJobFilename = 46 }

    public enum LlAutoMasterMode { AsVariables = 2 }

    public enum LlButtonState { Default = 0, Show = 1, Hidden = 2, Invisible = 2 }

    public enum LlUnits { SysDefault = 5 }

    public enum DataBindingMode { CommandObjectWithCommand = 3 }

    public enum OutputDestination { Printer = 0 }
}
