''' <summary>
''' Builds a two-item option collection: slot 0 comes from InitializeDevconMachineSharedSwitchData
''' and slot 1 is a Help item. Both are appended with the same counter, ReDim Preserve and Index
''' pattern as the class-list builder, with no other input item in between.
''' </summary>
Module DeviceConsole_Rescan
    Public Function InitializeDeviceConsoleRescanData() As MyCommandItemCollection
        Dim x As New MyCommandItemCollection
        x.ExtractDataOfSelectedItemOnly = False
        x.IsEndOfBranch = True
        x.CurrentlySelectedItemIndex = -1

        ' Variables
        Dim CurrentDevconExeItem As MyCommandItem

        ' Machine = Shared Switch
        Dim Item_Machine_And_Name_Space As MyCommandItem
        Dim MyCntr As Integer = -1

        CurrentDevconExeItem = New MyCommandItem
        Dim LogicalMap As Integer = 4

        ' Machine
        MyCntr += 1
        ReDim Preserve x.Item(MyCntr)  ' Redim the array in 1 step
        x.Item(MyCntr) = InitializeDevconMachineSharedSwitchData()
        x.Item(MyCntr).Index = MyCntr

        ' Store the data for option "help"
        Item_Machine_And_Name_Space = New MyCommandItem
        MyCntr += 1
        LogicalMap += 1

        Item_Machine_And_Name_Space.Index = MyCntr
        With Item_Machine_And_Name_Space
            .DisplayName = "Help"
            .Switch = "help"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True

            ' Fixed at 2 regardless of LogicalMap, which is 5 at this point.
            .SyntaxPosition = 2

        End With
        ReDim Preserve x.Item(MyCntr)
        x.Item(MyCntr) = Item_Machine_And_Name_Space
        ' Count = MyCntr + 1 = 2: the shared item and Help.
        x.Count = MyCntr + 1

        Return x
    End Function
End Module
