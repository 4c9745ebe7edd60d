''' <summary>
''' Builds the option list that a front end uses to compose a rasdial command line: a connection
''' entry, credentials, domain, phone, callback and phone-book values, two check-box switches and a
''' help item. Each option is a MyCommandItem made by InitializeMyCommandItem, given an Index and a
''' SyntaxPosition, and appended to the collection's Item array. The starting position comes from
''' the shared counter globalNextSyntaxPosition_, so the values depend on the initializers that ran
''' before. Items refer to one another by switch or display text, through ExclusiveList,
''' ExemptFromExclusiveToAll and DependencyPolicies, so renaming a switch or display name can break
''' those links.
''' </summary>
Module RasDial
    Public Function InitializeRasDialData() As MyCommandItemCollection

        Dim CommandItemCollection As MyCommandItemCollection

        With CommandItemCollection
            'Whether the "ExtractDataOfSelectedItemOnly" property should be true or false
            '   is determined as follows:
            '   This property should be TRUE only if all the switches are mutually exclusive
            '   (i.e. if the user can select AT MOST 1 switch at a time).
            '   It should be false if the logic requires that ALL switches be parsed, even if
            '   selected simultaneously, OR if the parameter selected by the user requires
            '   additional values to be written out in the command line. In the latter case,
            '   this property should be false EVEN IF the switches are MUTUALLY EXCLUSIVE.
            '   If the parameters require additional values to be expressed in the command
            '   line, then the output will can only be produced by the logic of this component
            '   if the ExtractDataOfSelectedItemOnly property is placed in document parse
            '   mode (false).
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts at -1, one below the first real index of 0, so no item counts as selected
            ' when the collection is first built.
            .CurrentlySelectedItemIndex = -1
        End With

        ' This New instance is replaced at the first InitializeMyCommandItem call before it is
        ' ever used.
        Dim CurrentCommandItem As New MyCommandItem
        ' Starts at -1 because every block increments it before use, so the first item gets index
        ' 0.
        Dim mySyntaxElementIndex As Integer = -1
        ' Bumps the shared counter once per call, and this function does not write it back
        ' afterward. If the counter was 5, it becomes 6 and the ten items below get positions 7
        ' through 16.
        globalNextSyntaxPosition_ += 1
        With CommandItemCollection
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "entry name"
                ' The text before the caret is the switch of the disconnect item further down.
                ' Keep the two strings in step if either is edited.
                .DependencyPolicies = "/disconnect^14~0"
                ' Lets this item stay usable when the disconnect item, marked ExclusiveToAll, is
                ' chosen. The other regular items instead list "/disconnect-" in ExclusiveList.
                .ExemptFromExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ' The array must grow by one before the assignment on the next line, or that index is
            ' out of range. Preserve keeps the items already stored.
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                ' No Switch is set here or on the entry name, unlike the items from domain onward.
                .DisplayName = "User Name"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "password"
                ' The text before the caret matches this file's DisplayName "User Name" exactly,
                ' so edit both together.
                .DependencyPolicies = "User Name^14~24"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                ' This is the only text item here without AutoQuote.
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "domain name"
                ' Here and for phone, callback and phone book, the switch ends in a colon and
                ' ConcatenateTextValueToPrevText is set. The entered value then belongs right
                ' after the switch text.
                .Switch = "/domain:"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "phone number"
                .Switch = "/phone:"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "callback number"
                .Switch = "/callback:"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "phone book file"
                .Switch = "/phonebook:"
                ' The filter uses the "description|pattern" format expected by the .NET file
                ' dialogs and is paired with the FileOpen browse type below.
                .FileFilterString = "Phone Book files(*.pbk)|*.pbk"
                .ExclusiveList = "/disconnect-"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "prefix suffix "
                .Switch = "/prefixsuffix"
                .ExclusiveList = "/disconnect-"
                ' As a check box, this item adds only its switch and takes no typed value.
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "disconnect"
                .Switch = "/disconnect"
                ' Marks this item as exclusive of all others. Every item before it except the
                ' entry name names "/disconnect-" in ExclusiveList to match.
                .ExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            ' Unlike the other items, this one is created with New rather than
            ' InitializeMyCommandItem, so it starts from plain default field values. It also takes
            ' the help background color and runs on double-click.
            Dim helpCommandItem As New MyCommandItem
            With helpCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = helpCommandItem

            ' Count is kept separately from the array bounds, so it must be the last index plus
            ' one: here 9 + 1 = 10 items.
            .Count = mySyntaxElementIndex + 1
        End With
        Return CommandItemCollection

    End Function

End Module
