''' <summary>
''' Builds the cmstp uninstall options, rebuilt on every call with the same append pattern as the
''' install list: grow Item by one slot with ReDim Preserve, fill the slot from
''' InitializeMyCommandItem, then set its fields. Index and SyntaxPosition rise together, so index 0
''' pairs with position 3 and index 2 with position 5.
''' </summary>
Module Cmstp_Uninstall

    ''' <summary>
    ''' Options for removing a service profile: cmstp [/s] /u ProfileFile.inf. The parent list
    ''' gives the choice position 2, so /s takes 3, /u 4 and the profile file 5.
    ''' </summary>
    Public Function InitializeCmstpUninstallData() As MyCommandItemCollection
        With InitializeCmstpUninstallData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Each entry increments both counters before use, so the starting values -1 and 2 give
            ' the first entry index 0 and position 3.
            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 2

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Silent"
            .Item(curCount).Description = "uninstall without prompting the user"
            .Item(curCount).Switch = "/s"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Uninstall"
            .Item(curCount).Description = "uninstall the service profile"
            .Item(curCount).Switch = "/u"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            ' /u is both required and checked from the start, so a new list begins with it
            ' selected. The silent entry above stays optional and unchecked.
            .Item(curCount).IsRequired = True
            .Item(curCount).IsChecked = True
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Service profile file"
            .Item(curCount).Description = "the .inf file of the service profile"
            ' As in the install list, the file entry sets no Switch and is required. Its filter
            ' limits the browse dialog to .inf files.
            .Item(curCount).InputControlType = InputControlTypeEnum.TextBox
            .Item(curCount).IsRequired = True
            .Item(curCount).AutoQuote = True
            .Item(curCount).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(curCount).FileFilterString = "INF files(*.inf)|*.inf"
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount
            ' curCount holds the last index: three entries leave it at 2, so Count becomes 3.
            .Count = curCount + 1

        End With
    End Function

End Module
