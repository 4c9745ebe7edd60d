''' <summary>
''' Builds the end-of-branch parameter page for registering a server: two quoted text inputs, domain
''' and server, followed by a help entry. Syntax positions run 7, 8 and 9 in declaration order,
''' after the 6 used by the parent menu entry.
''' </summary>
Module RemoteAccess_RemoteAccess_Add_RegisteredServer

#Region " netsh  RemoteAccess Add RegisteredServer Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessAddRegisteredServerData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 3
            ' Count = 3 is set before the array exists, and ReDim .Item(2) then gives slots 0 to 2
            ' to match it.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside slots 0 to 2, so nothing starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Add RegisteredServer"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Domain"
            ' Neither text input sets IsRequired, unlike the required inputs on the combo-box
            ' pages.
            .Switch = "domain="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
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
            .SyntaxPosition = 9

        End With

        Return locMyCommandItemCollection


    End Function

#End Region

End Module
