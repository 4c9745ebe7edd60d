' Builds the command item collection for a device console screen: the shared "Machine" text item
' taken from _Devcon_Machine_Shared_Switch, followed by a help item. Both go into a zero-based
' Item array that grows one slot at a time, so Count ends at 2.
Imports System.Runtime.InteropServices.Marshal

Module DeviceConsole_Classes

    Public Function InitializeDeviceConsoleClassesData() As MyCommandItemCollection
        Dim myCommand As MyCommandItem
        Dim myCollection As New MyCommandItemCollection

        With myCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' do not hilite anything
        End With

        Dim cnt As Integer ' --> pointer to the current item in the collection
        Dim helpIndex As Integer = 4
        cnt = -1

        cnt = cnt + 1
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = _Devcon_Machine_Shared_Switch.InitializeDevconMachineSharedSwitchData
        ' Index is set to the array slot, here 0, so it matches this item's position whatever
        ' value the shared item carried.
        myCollection.Item(cnt).Index = cnt

        Dim myHelpItem As New MyCommandItem
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myHelpItem
            .Index = cnt
            .DisplayName = "Help"
            .Switch = "help"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 2
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myHelpItem

        myCollection.Count = cnt + 1
        Return myCollection
    End Function
End Module
