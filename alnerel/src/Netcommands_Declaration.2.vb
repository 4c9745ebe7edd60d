' Holds the module-wide command trees; the first is the root that the portproxy initializers fill.
Imports System, System.IO, System.Security
Imports Microsoft.VisualBasic
Imports System.Drawing.Color
Imports Microsoft.Win32


Module Netcommands_Declaration

    Public NetCommandsVirtualListviewTrEE_, NetCommandsVirtualListviewTrEE_s As MyCommandItemCollection

End Module
