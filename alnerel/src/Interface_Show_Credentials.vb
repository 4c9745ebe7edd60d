' Builds the argument table for netsh interface show credentials. A fixed two-slot collection
' holds a required, auto-quoted interface-name text box at syntax position 6 and a help entry at
' position 10. InitializeNetshInterfaceShowData attaches it as the sub-command list of its
' credentials entry.
Option Explicit On
Module Interface_Show_Credentials
    Public Function InitializeNetshInterfaceShowCredentialsData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            ' Count 2 pairs with ReDim .Item(1); the name fills slot 0 and help fills slot 1.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface show Credentials"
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
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                ' Unlike the name item in show interface, this one is marked required.
                .IsRequired = True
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
        InitializeNetshInterfaceShowCredentialsData = result
    End Function
End Module
