' Builds the argument table for netsh interface set interface. It holds a required interface name
' with the NicName browse dialog, optional admin and connect combo boxes, an optional new-name
' text box, and help. Items go into a fixed five-slot collection, with Index equal to the slot and
' syntax positions 6 to 10 in argument order. InitializeNetshInterfaceSetData attaches this
' collection as the sub-command list of its interface entry.
Option Explicit On
Module Interface_Set_Interface
    'netsh interface set interface [name=]<string>
    '                 [[admin=]enabled|disabled]
    '                 [[connect=]connected|disconnected]
    '                 [[newname=]<string>]
    Public Function InitializeNetshInterfaceSetInterfaceData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Count 5 and ReDim .Item(4) must agree; adding an argument means raising both and
            ' moving help's Index and position along.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface set interface"
            'interface name
            temp = New MyCommandItem
            With temp
                .Index = 0
                .DisplayName = "Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Unlike the other text boxes here, the name item sets a browse dialog type and a
                ' shared values group index.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .ConcatenateTextValueToPrevText = True
                .SharedValuesGroupIndex = 43
                .AutoQuote = True
                .IsRequired = True
                .SyntaxPosition = 6
            End With
            .Item(0) = temp
            'admin
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "Administer"
                .Switch = "admin="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Two combo entries need slots 0 and 1, so the bound is 1 and Count is 2. Each
                ' entry pairs a capitalized DisplayName with the lowercase Switch value.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Enabled"
                .ComboBoxItems.Item(0).Switch = "enabled"
                .ComboBoxItems.Item(1).DisplayName = "Disabled"
                .ComboBoxItems.Item(1).Switch = "disabled"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' Admin and connect are both optional, so a complete command may carry only the
                ' name with any of the optional values.
                .IsRequired = False
                .SyntaxPosition = 7
            End With
            .Item(1) = temp
            'connect
            temp = New MyCommandItem
            With temp
                .Index = 2
                .DisplayName = "Connect"
                .Switch = "connect="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Same two-entry layout as admin: bound 1, Count 2, with connected and
                ' disconnected.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Connected"
                .ComboBoxItems.Item(0).Switch = "connected"
                .ComboBoxItems.Item(1).DisplayName = "Disconnected"
                .ComboBoxItems.Item(1).Switch = "disconnected"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .IsRequired = False
                .SyntaxPosition = 8
            End With
            .Item(2) = temp
            'newname
            temp = New MyCommandItem
            With temp
                .Index = 3
                .DisplayName = "New Name"
                .Switch = "newname="
                ' New name is optional, like admin and connect.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' Position 9 places new name after admin (7) and connect (8), matching the order
                ' in the syntax comment above the function.
                .SyntaxPosition = 9
            End With
            .Item(3) = temp
            'help
            temp = New MyCommandItem
            With temp
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the last slot and position 10.
                .SyntaxPosition = 10
            End With
            .Item(4) = temp

        End With
        InitializeNetshInterfaceSetInterfaceData = result
    End Function
End Module
