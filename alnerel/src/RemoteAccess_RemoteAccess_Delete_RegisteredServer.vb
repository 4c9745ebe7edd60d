''' <summary>
''' Builds the end-of-branch page for unregistering a server, with the same layout as the Add page:
''' domain and server text inputs, both quoted, then help. Syntax positions run 7, 8 and 9 in
''' declaration order.
''' </summary>
Module RemoteAccess_RemoteAccess_Delete_RegisteredServer

#Region " netsh  RemoteAccess Delete RegisteredServer Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessDeleteRegisteredServerData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 3
            ' ReDim .Item(2) gives slots 0 to 2 for Count = 3.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside slots 0 to 2, so nothing starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete RegisteredServer"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Domain"
            .Switch = "domain="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Neither input sets IsRequired, so this page, like the Add one, marks no field as
            ' required.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With

        With locMyCommandItemCollection.Item(1)

            .Index = 1
            .DisplayName = "Server"
            .Switch = "server="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With

        With locMyCommandItemCollection.Item(2)

            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes position 9, after the two inputs.
            .SyntaxPosition = 9

        End With

        Return locMyCommandItemCollection


    End Function

#End Region

End Module
