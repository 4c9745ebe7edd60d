''' <summary>
''' Builds the top-level cmstp choices as a collection of three alternatives: help, profile install
''' and un-install. All three share syntax position 2. The last two carry sub-collections built by
''' their own initializer functions.
''' </summary>
Module Cmstp

    Public Function InitializeCmstpData() As MyCommandItemCollection
        With InitializeCmstpData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            ' curCount starts at -1 and is bumped before each item, so the indices run 0, 1, 2 and
            ' Count ends as 3. Each ReDim Preserve grows .Item by one slot and keeps the items
            ' already filled.
            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 2

            '//////////////////
            '/ Help item
            '//////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "Help"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Switch = "/?"
            .Item(curCount).Index = curCount
            .Item(curCount).ExecuteOnDBLClick = True

            '//////////////////////////////
            '/ Profile install item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "Profile install"
            .Item(curCount).Description = "install a service profile"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            .Item(curCount).SubCommandsCollection = Cmstp_ProfileInstall.InitializeCmstpProfileInstallData()

            '//////////////////////////////
            '/ Un-install item
            '//////////////////////////////
            curCount += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount).DisplayName = "Un-install"
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            .Item(curCount).SubCommandsCollection = Cmstp_Uninstall.InitializeCmstpUninstallData()

            .Count = curCount + 1

        End With
    End Function

End Module
