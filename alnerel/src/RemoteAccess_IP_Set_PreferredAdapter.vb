' Builds the parameter level for Set PreferredAdapter: a name= text box linked to the NicName
' browse dialog and not marked required, plus a Help item with switch ?. Unlike the fixed-array
' modules, it grows the item array one slot at a time with ReDim Preserve and derives Count from
' the last index. Its syntax positions come from the shared
' Declarations.globalNextSyntaxPosition_, which it raises by one before numbering.
Option Explicit On
Friend Module RemoteAccess_IP_Set_PreferredAdapter
#Region "Uninitialized Global Variables"

#End Region


    Friend Function InitializeNetshRemoteAccessIPSetPreferredAdapterData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPSetPreferredAdapterData
            '[name=string]
            'Help or -?
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim NewItem As New MyCommandItem
            Dim Item_Index As Integer = -1
            ' The global is raised and copied into a local, and each item adds 1 to the local
            ' before using it. With the global at 6, as the Set level leaves it, the global
            ' becomes 7, name= gets 8 and Help gets 9.
            Declarations.globalNextSyntaxPosition_ += 1
            Dim SyntaxPosition As Integer = globalNextSyntaxPosition_
            NewItem = Functions.InitializeMyCommandItem()
            Item_Index += 1 : SyntaxPosition += 1
            With NewItem
                .Index = Item_Index
                .DisplayName = "Interface Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition  ' ## RA_IP_Set_PreferredAdapter ##
            End With
            ' ReDim Preserve keeps the earlier slots while extending the array to Item_Index, so
            ' items must be appended in index order.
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
                .SyntaxPosition = SyntaxPosition  ' ## RA_IP_Set_PreferredAdapter ##
            End With
            ReDim Preserve .Item(0 To Item_Index)
            .Item(Item_Index) = HelpItem

            ' Item_Index ends at 1 after two items, which gives a Count of 2.
            .Count = Item_Index + 1
            Return InitializeNetshRemoteAccessIPSetPreferredAdapterData
        End With
    End Function

#Region "Uninitialized"

#End Region
End Module
