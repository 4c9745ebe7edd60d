''' <summary>
''' Builds the end-of-branch page for removing a multilink type: one required combo box offering the
''' multi and bacp switches under type=, and a help entry at syntax position 8.
''' </summary>
Module RemoteAccess_RemoteAccess_Delete_MultiLink

#Region " netsh  RemoteAccess Delete MultiLink Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessDeleteMultiLinkData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 2
            ' Slots 0 and 1 match Count = 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete MultiLink"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Count 2 and ReDim .Item(1) size the list for exactly the two entries written below.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            Dim localCounter As Integer
            ' The counter starts at 0, so the first entry fills slot 0 and the single increment
            ' moves to slot 1.
            localCounter = 0
            .ComboBoxItems.Item(localCounter).DisplayName = "Multilink PPP Sessions"
            .ComboBoxItems.Item(localCounter).Switch = "multi"
            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "Bandwidth Allocation Control Protocol"
            .ComboBoxItems.Item(localCounter).Switch = "bacp"
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' Position 7 follows the 6 used by the parent Delete menu's keyword entries.
            .SyntaxPosition = 7

        End With

        With locMyCommandItemCollection.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8

        End With

        Return locMyCommandItemCollection


    End Function

#End Region

End Module
