''' <summary>
''' Builds the cmstp service-profile install options as a MyCommandItemCollection, rebuilt from
''' scratch on every call rather than cached. Each entry is appended the same way: ReDim Preserve
''' grows Item by one slot, the slot is filled from InitializeMyCommandItem, and then its fields are
''' set. curCount and syntaxPos rise together, so Index runs 0 to 6 alongside SyntaxPosition. Six
''' check-box switches come first, then one required file text box, and positions start from the
''' fixed value 2 rather than from globalNextSyntaxPosition_.
''' </summary>
Module Cmstp_ProfileInstall

    ''' <summary>
    ''' Options for installing a service profile: cmstp [/nf] [/s] [/su] [/ns] [/ni] [/au] ProfileFile.inf.
    ''' The parent list gives the choice position 2, so the switches take 3 to 8 and the profile
    ''' file 9.
    ''' </summary>
    Public Function InitializeCmstpProfileInstallData() As MyCommandItemCollection
        ' The With block builds the function's own return value in place, so no separate variable
        ' or Return statement is needed.
        With InitializeCmstpProfileInstallData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Both counters start one below their first value because each entry increments before
            ' use: curCount -1 gives index 0 and syntaxPos 2 gives position 3. The two increments
            ' must stay paired so that SyntaxPosition stays at Index + 3 for every entry.
            Dim curCount As Integer = -1
            Dim syntaxPos As Integer = 2

            curCount += 1
            syntaxPos += 1
            ' ReDim Preserve grows Item to curCount + 1 slots and keeps the earlier entries. The
            ' new slot is then replaced whole by InitializeMyCommandItem, so any field not set
            ' below takes whatever that call returns.
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "No support files"
            .Item(curCount).Description = "do not install the support files"
            .Item(curCount).Switch = "/nf"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Silent"
            .Item(curCount).Description = "install without prompting the user"
            .Item(curCount).Switch = "/s"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Single user"
            .Item(curCount).Description = "install the profile for the current user only"
            .Item(curCount).Switch = "/su"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            ' ExclusiveList holds the switch followed by a dash, the same form the Shutdown lists
            ' use. /au lists /su back, so the pair conflicts from either side.
            .Item(curCount).ExclusiveList = "/au-"
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "No desktop shortcut"
            .Item(curCount).Description = "do not create a desktop shortcut"
            .Item(curCount).Switch = "/ns"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "No desktop icon"
            .Item(curCount).Description = "do not create a desktop icon"
            .Item(curCount).Switch = "/ni"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "All users"
            .Item(curCount).Description = "install the profile for all users (needs administrative rights)"
            .Item(curCount).Switch = "/au"
            .Item(curCount).InputControlType = InputControlTypeEnum.CheckBox
            .Item(curCount).ExclusiveList = "/su-"
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount

            ' Unlike the six entries above, this one sets no Switch. It is the only IsRequired
            ' entry in the list, and its filter uses the .NET description|pattern form so the
            ' dialog shows only .inf files.
            curCount += 1
            syntaxPos += 1
            ReDim Preserve .Item(curCount)
            .Item(curCount) = InitializeMyCommandItem()
            .Item(curCount).DisplayName = "Service profile file"
            .Item(curCount).Description = "the .inf file of the service profile"
            .Item(curCount).InputControlType = InputControlTypeEnum.TextBox
            .Item(curCount).IsRequired = True
            .Item(curCount).AutoQuote = True
            .Item(curCount).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .Item(curCount).FileFilterString = "INF files(*.inf)|*.inf"
            .Item(curCount).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(curCount).SyntaxPosition = syntaxPos
            .Item(curCount).Index = curCount
            ' curCount holds the last index: seven entries leave it at 6, so Count becomes 7.
            .Count = curCount + 1

        End With
    End Function

End Module
