''' <summary>
''' Builds the end-of-branch page for removing a link property: one required combo box with two
''' switch choices under type=, and a help entry.
''' </summary>
Module RemoteAccess_RemoteAccess_Delete_Link

#Region " netsh  RemoteAccess Delete Link Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessDeleteLinkData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 2
            ' Slots 0 and 1 match Count = 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete Link"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Count 2 and ReDim .Item(1) must agree, because the counter below starts at 0 and
            ' ends at 1.
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            Dim localCounter As Integer
            ' Unlike on the authentication-type page, the counter starts at 0, so the first entry
            ' is written before any increment.
            localCounter = 0
            .ComboBoxItems.Item(localCounter).DisplayName = "Software Compression (MPPC)"
            .ComboBoxItems.Item(localCounter).Switch = "swc"
            ' Only one increment separates the two entries, so a third entry needs another
            ' increment and larger sizes above.
            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "Link Control Protocol (PPP)"
            .ComboBoxItems.Item(localCounter).Switch = "lcp"
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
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
