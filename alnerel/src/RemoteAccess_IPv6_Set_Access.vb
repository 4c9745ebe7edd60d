' Builds the parameter level for an IPv6 Set Access command: one required mode= item with a
' text-and-combo control, plus a Help item with switch ?. The control offers all and serveronly,
' each with descriptive display text. Items are appended one at a time with ReDim Preserve, and
' Count comes from the last index. Syntax positions are taken from the shared
' Declarations.globalNextSyntaxPosition_, which this function raises by one.
Option Explicit On
Friend Module RemoteAccess_IPv6_Set_Access

#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPv6SetAccessData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPv6SetAccessData
            'mode =
            'Help or -?
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim NewItem As New MyCommandItem
            Dim Item_Index As Integer = -1
            ' Numbering depends on the global's value at call time. If it is 6, the global becomes
            ' 7, mode= gets 8 and Help gets 9, and the local increments never write back to the
            ' global.
            Declarations.globalNextSyntaxPosition_ += 1
            Dim SyntaxPosition As Integer = globalNextSyntaxPosition_
            NewItem = Functions.InitializeMyCommandItem()
            Item_Index += 1 : SyntaxPosition += 1
            With NewItem
                .Index = Item_Index
                .DisplayName = "Mode"
                .Switch = "mode="
                .InputControlType = InputControlTypeEnum.TextAndComboBox  ' ## RA_IP_Set_Access ##
                .IsRequired = True
                ' ## RA_IP_Set_Access ##
                Declarations.IncrementComboIndex(True, True)
                Declarations.SetComboBoxData( .ComboBoxItems, "Client can reach RAS Server and networks connected to it", "all", Declarations.IncrementComboIndex(False, False))
                Declarations.SetComboBoxData( .ComboBoxItems, "Client can reach RAS Server only", "serveronly", Declarations.IncrementComboIndex(False, False))
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition  ' ## RA_IP_Set_Access ##
            End With
            ReDim Preserve .Item(0 To Item_Index)
            .Item(Item_Index) = NewItem


            Dim HelpItem As New MyCommandItem
            Item_Index += 1 : SyntaxPosition += 1
            With HelpItem
                .Index = Item_Index
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition  ' ## RA_IP_Set_Access ##
            End With
            ReDim Preserve .Item(0 To Item_Index)
            .Item(Item_Index) = HelpItem

            ' Two appended items leave Item_Index at 1, so Count is 2.
            .Count = Item_Index + 1
            Return InitializeNetshRemoteAccessIPv6SetAccessData
        End With
    End Function

#Region "Uninitialized"

#End Region
End Module
