' Builds the argument table for netsh interface show interface: an optional interface-name text
' box with the NicName browse dialog, and a help entry, in a fixed two-slot collection.
' InitializeNetshInterfaceShowData attaches it as the sub-command list of its interface entry.
Option Explicit On
Module Interface_Show_Interface
    Public Function InitializeNetshInterfaceShowInterfaceData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Count 2 must equal the ReDim bound of 1 plus one.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface show interface"
            '    name=<string>
            '    help
            'interface name
            temp = New MyCommandItem
            With temp
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' This item does not set IsRequired, unlike the name item in show credentials.
                .SyntaxPosition = 6
            End With
            .Item(0) = temp
            'help
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
            .Item(1) = temp


        End With
        InitializeNetshInterfaceShowInterfaceData = result
    End Function
End Module
