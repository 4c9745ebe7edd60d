' Builds the menu tree for the NTFRS utility command. InitializeNTFRSUtilityData makes a top-level
' list of thirteen subcommands: Polling gets the poll options, Force repl gets the
' force-replication arguments, and Help gets no sub-list. Every other subcommand gets a collection
' from its own call to the config-table builder, whose only entry is the shared Computer field.
' That field comes from SharedItems slot 24, which is configured once and then placed into each
' list with that list's own Index and SyntaxPosition. The top-level builder raises
' globalNextSyntaxPosition_ while it builds and lowers it again before returning.
Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Module _NtfrsUtil_Server_Shared_Switch

    ''' <summary>
    ''' Returns shared slot k and fills in the Computer text box fields only on the first call;
    ''' later calls return the slot as it then stands.
    ''' </summary>
    Function InitializeNtfrsUtilComputerSharedSwitchData() As MyCommandItem
        ' True means the slot still needs its fields written. The flag is cleared after the first
        ' pass and, being Static, keeps that value across calls.
        Static bIsInitialized As Boolean = True
        ' k is 24, and the same number is stored as SharedValuesGroupIndex below.
        Dim k As Integer = 9 * 2 + 6

        If bIsInitialized Then
            With MyCommandItem.SharedItems.Item(k)
                .Index = 0
                .DisplayName = "Computer"
                .SharedValuesGroupIndex = k
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Each list that places this item replaces this SyntaxPosition of 2: the
                ' config-table list uses 3 and the poll list uses 6.
                .SyntaxPosition = 2
            End With
            bIsInitialized = False
        End If
        InitializeNtfrsUtilComputerSharedSwitchData = MyCommandItem.SharedItems.Item(k)
    End Function
End Module

Module NTFRSUtility_ConfigTable

    ''' <summary>
    ''' Builds a one-entry list holding the shared Computer field; each call returns a new
    ''' collection.
    ''' </summary>
    Function InitializeNTFRSUtilityConfigTableData() As MyCommandItemCollection
Dim result As MyCommandItemCollection
Dim sItem As MyCommandItem

        result = New MyCommandItemCollection
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        sItem = New MyCommandItem
        Dim lindx As Integer = -1
        ' Positions here are fixed rather than taken from globalNextSyntaxPosition_, so the single
        ' entry gets 3.
        Dim sintx As Integer = 2

        With result
            lindx += 1
            sintx += 1
            ReDim Preserve .Item(0 To lindx)
            ' The item is taken from the shared-switch builder, so whichever list is built first
            ' configures slot 24.
            .Item(lindx) = _NtfrsUtil_Server_Shared_Switch.InitializeNtfrsUtilComputerSharedSwitchData()
            ' Index and SyntaxPosition are set after the shared item is placed, so they hold this
            ' list's values rather than those written by the shared-switch builder.
            .Item(lindx).Index = lindx
            .Item(lindx).SyntaxPosition = sintx
            .Count = lindx + 1
        End With
        InitializeNTFRSUtilityConfigTableData = result
    End Function
End Module

Module NTFRSUtility_Poll

    ''' <summary>
    ''' Builds the poll options: Quickly and Slowly, which take both text and a check box, then a
    ''' Poll Now check box, with the shared Computer field last.
    ''' </summary>
    Function InitializeNTFRSUtilityPollData() As MyCommandItemCollection
Dim result As MyCommandItemCollection
Dim sItem As MyCommandItem

        result = New MyCommandItemCollection
        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1
        sItem = New MyCommandItem
        Dim lindx As Integer = -1
        ' As in the config-table list, positions start from a fixed 2, giving 3, 4 and 5 to the
        ' three options and 6 to Computer.
        Dim sintx As Integer = 2

        With result

            '-----------------------------------------------------
            '-- quickly
            'the following switch is the only one that is passed to cmd.exe
            sItem = InitializeMyCommandItem()
            lindx += 1
            sintx += 1
            sItem.Index = lindx
            sItem.DisplayName = "Quickly"
            sItem.Switch = "/quickly"
            sItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
            ' ConcatenateTextValueToPrevText is set on both Quickly and Slowly, but not on Poll
            ' Now.
            sItem.ConcatenateTextValueToPrevText = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            '-----------------------------------------------------
            '-- slowly
            'the following switch is the only one that is passed to cmd.exe
            sItem = InitializeMyCommandItem()
            lindx = lindx + 1
            sintx = sintx + 1
            sItem.Index = lindx
            sItem.DisplayName = "Slowly"
            sItem.Switch = "/slowly"
            sItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
            sItem.ConcatenateTextValueToPrevText = True
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem
            '--------------------------------------------------------
            ' poll now
            '
            'the following switch is the only one that is passed to cmd.exe
            sItem = InitializeMyCommandItem()
            lindx = lindx + 1
            sintx = sintx + 1
            sItem.Index = lindx
            sItem.DisplayName = "Poll Now"
            sItem.Switch = "/now"
            sItem.InputControlType = InputControlTypeEnum.CheckBox
            sItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sItem.SyntaxPosition = sintx
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = sItem

            ' The Computer entry goes last, at Index 3, after the three options.
            lindx = lindx + 1
            sintx = sintx + 1
            ReDim Preserve .Item(0 To lindx)
            .Item(lindx) = _NtfrsUtil_Server_Shared_Switch.InitializeNtfrsUtilComputerSharedSwitchData()
            .Item(lindx).Index = lindx
            .Item(lindx).SyntaxPosition = sintx
            ' Count is 4 here, one past the last index.
            .Count = lindx + 1
        End With
        InitializeNTFRSUtilityPollData = result
    End Function
End Module

Module NTFRSUtility

''' <summary>
''' Gives all thirteen top-level subcommands the same SyntaxPosition, the raised global, and a
''' Switch naming the subcommand, with /? for Help.
''' </summary>
Function InitializeNTFRSUtilityData() As MyCommandItemCollection
Dim result As MyCommandItemCollection
Dim lindx As Integer


    ' This is True at the top level, while the config-table, poll and force-replication lists each
    ' set it False and mark IsEndOfBranch, which this list does not set.
    result.ExtractDataOfSelectedItemOnly = True
    result.CurrentlySelectedItemIndex = -1

    'initial setup
    lindx = -1
    ' The global is raised before any item or sub-list is built and lowered at the end. With the
    ' global at 5, every item here gets 6, the force-replication arguments get 7 to 9, and 5 is
    ' restored on return.
    globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
    '
    lindx = lindx + 1
    ' Each ReDim Preserve adds one slot and keeps earlier items, so Index always matches the array
    ' position.
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Config table"
    result.Item(lindx).Description = "enumerate the service's Configuration Table"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "configtable"
    result.Item(lindx).ExecuteOnDBLClick = True

    result.Item(lindx).Index = lindx
    ' Each sub-list call builds its own collection, so no two subcommands share one list object,
    ' even though every config-table list takes its entry from the same shared slot.
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()
'
    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "DS"
    result.Item(lindx).Description = "list the service's view of the DS"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "ds"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Help"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    ' Help sends /? and has no sub-list.
    result.Item(lindx).Switch = "/?"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "ID table"
    result.Item(lindx).Description = "Enumerate the service's ID Table"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "idtable"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "In log"
    result.Item(lindx).Description = "Enumerate the service's Input Log"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "inlog"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()



    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Memory"
    result.Item(lindx).Description = "List the NTFRS service's memory usage"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "memory"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()


    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Out log"
    result.Item(lindx).Description = "Enumerate the service's Output Log"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "outlog"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()


    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Polling"
    result.Item(lindx).Description = "List the current polling intervals"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "poll"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    ' Polling is the only subcommand given the poll options instead of the config-table list.
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_Poll.InitializeNTFRSUtilityPollData()


    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Sets"
    result.Item(lindx).Description = "list the active replica sets"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "sets"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()


    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Stage"
    result.Item(lindx).Description = "List the NTFRS service's memory usage"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "stage"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Threads"
    result.Item(lindx).Description = "List the NTFRS service's memory usage"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "threads"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Version"
    result.Item(lindx).Description = "list the API and service versions"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    result.Item(lindx).Switch = "version"
    result.Item(lindx).Index = lindx
    result.Item(lindx).ExecuteOnDBLClick = True
    result.Item(lindx).SubCommandsCollection = NTFRSUtility_ConfigTable.InitializeNTFRSUtilityConfigTableData()

    lindx = lindx + 1
    ReDim Preserve result.Item(0 To lindx)
    result.Item(lindx).DisplayName = "Force repl"
    result.Item(lindx).Description = "Force FRS to start a replication cycle ingnoring schedule"
    'the following switch is the only one that is passed to cmd.exe
    result.Item(lindx).SyntaxPosition = globalNextSyntaxPosition_
    ' Unlike the other items, Force repl sets no ExecuteOnDBLClick, and its sub-list reads the
    ' global while it is still raised.
    result.Item(lindx).Switch = "Forcerepl"
    result.Item(lindx).Index = lindx
    result.Item(lindx).SubCommandsCollection = Initialize_NTFRSUtility_Force_Replication_Data.InitializeNTFRSUtilityForceReplicationData()


    ' With thirteen items, lindx ends at 12, so Count is 13.
    result.Count = lindx + 1
    ' This undoes the raise at the start, so callers see the global unchanged once the whole tree
    ' is built.
    globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

InitializeNTFRSUtilityData = result

End Function
End Module
