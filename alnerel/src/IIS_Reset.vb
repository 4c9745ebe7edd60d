' Builds the single-level parameter list for the reset command: twelve items with no
' sub-collections, marked as end of branch. Most are check-box switches at positions 3 through 11,
' followed by a timeout text field at 12, help at 13 and a computer name at 14. The computer name
' sits first in the array but carries the highest position, so list order and syntax order differ
' here. Unlike the site builders, it uses none of the shared server, user or password items.
Imports System.Windows.Forms.Form

Module IIS_Reset
Public Function InitializeIISResetData() As MyCommandItemCollection
    Dim collection As New MyCommandItemCollection
    collection.Count = 12
    ' ReDim with upper bound 11 gives slots 0 to 11, matching Count = 12.
    ReDim collection.Item(11)
    collection.ExtractDataOfSelectedItemOnly = False
    collection.IsEndOfBranch = True
    ' -1 leaves nothing selected, since 0 would name the computer name item.
    collection.CurrentlySelectedItemIndex = -1

    With collection.Item(0)
        .Index = 0
        .DisplayName = "Computer Name"
        .InputControlType = InputControlTypeEnum.TextBox
        .AutoQuote = True
        ' Position 14 is the largest in this list although the item sits at slot 0. It is also the
        ' only item using the second group background colour.
        .SyntaxPosition = 14
        .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    End With
    With collection.Item(1)
        .Index = 1
        .DisplayName = "Enable"
        .Switch = "/enable"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 3
    End With
    With collection.Item(2)
        .Index = 2
        .DisplayName = "Disable"
        .Switch = "/disable"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 4
    End With
    With collection.Item(3)
        .Index = 3
        .DisplayName = "No Force"
        .Switch = "/noforce"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 5
    End With
    With collection.Item(4)
        .Index = 4
        .DisplayName = "Re-boot"
        .Switch = "/reboot"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 6
    End With
    With collection.Item(5)
        .Index = 5
        .DisplayName = "Re-boot On Error"
        .Switch = "/rebootonerror"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 7
    End With
    With collection.Item(6)
        .Index = 6
        .DisplayName = "Restart"
        .Switch = "/restart"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 8
    End With
    With collection.Item(7)
        .Index = 7
        .DisplayName = "Start"
        .Switch = "/start"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 9
    End With
    With collection.Item(8)
        .Index = 8
        .DisplayName = "Status"
        .Switch = "/status"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 10
    End With
    With collection.Item(9)
        .Index = 9
        .DisplayName = "Stop"
        .Switch = "/stop"
        .InputControlType = InputControlTypeEnum.CheckBox
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        .SyntaxPosition = 11
    End With
    With collection.Item(10)
        .Index = 10
        .DisplayName = "Timeout"
        ' The switch ends in a colon, and unlike the check boxes around it this item is a text box
        ' flagged with ConcatenateTextValueToPrevText.
        .Switch = "/timeout:"
        .InputControlType = InputControlTypeEnum.TextBox
        .ConcatenateTextValueToPrevText = True
        .SyntaxPosition = 12
        .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    End With
    With collection.Item(11)
        .Index = 11
        .DisplayName = "Help"
        .Switch = "/?"
        .ExecuteOnDBLClick = True
        .SyntaxPosition = 13
        .PermanentBgColor = globalHelpItemBackgroundColoR_
        .IsHelpItem = True
    End With
    Return collection
End Function

End Module
