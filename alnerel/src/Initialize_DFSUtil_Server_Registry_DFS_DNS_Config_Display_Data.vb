Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Module Initialize_DFSUtil_Server_Registry_DFS_DNS_Config_Display_Data
    ''' <summary>
    ''' End of branch used by the Display, Set and Reset choices of several registry keys: a
    ''' required, auto-quoted server name box followed by Help. It copies the counter and never
    ''' writes it back.
    ''' </summary>
    Public Function InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData() As MyCommandItemCollection
        Dim Co As New MyCommandItemCollection
        Dim Item As New MyCommandItem
        Dim i As Integer
        Dim InitialSyntaxPosition As Integer
        Co.ExtractDataOfSelectedItemOnly = False
        Co.IsEndOfBranch = True
        Co.CurrentlySelectedItemIndex = -1

        i = -1
        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        InitialSyntaxPosition = globalNextSyntaxPosition_

        'Get server name

        'Get an instance of the item before setting its properties
        Item = InitializeMyCommandItem()
        i += 1
        ' Positions count up from the copied counter. For example, a counter of 5 gives the server
        ' box 6 and Help 7.
        InitialSyntaxPosition += 1
        Item.Index = i
        Item.DisplayName = "Server"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = Item

        'Get an instance of the Help item before setting its properties

        Dim HelpItem As New MyCommandItem

        i += 1
        InitialSyntaxPosition += 1
        HelpItem.Index = i
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = HelpItem
        ' Two items, so the last index is 1 and the count is 2.
        Co.Count = i + 1

        'Return the completed item
        InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData = Co
    End Function


End Module
