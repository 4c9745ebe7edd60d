''' <summary>
''' Builds the option items for the event trigger delete command: remote system, user, password, the
''' required trigger ID field and Help, each appended to a growing Item array. It takes one step
''' from globalNextSyntaxPosition_ and numbers items and syntax positions upward from it in the same
''' way as the create collection. Count is set to 5 at the end.
''' </summary>
Module EventTriggers_Delete

    Public Function InitializeEventTriggersDeleteData() As MyCommandItemCollection
        ' EVENTTRIGGERS DELETE
        Dim CurrentItem As MyCommandItem : CurrentItem = Nothing
        ' -1 so that the first increment yields slot 0, which also becomes the item's Index.
        Dim CurrentItemIndex As Integer : CurrentItemIndex = -1

        With InitializeEventTriggersDeleteData
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1


            CurrentItem = Nothing
            CurrentItemIndex = -1

            ' Moves the shared counter by one only; the five items then take the next five
            ' positions locally. For example, a counter of 8 becomes 9, and the items get 10
            ' through 14.
            globalNextSyntaxPosition_ += 1 '//n+1

            Dim CurrentSYNTAX_POSITION As Integer = globalNextSyntaxPosition_

            ' ITEM "remote system"
            '--------------------


            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "remote system"
                .Switch = "/s"

                ' Group indexes 10, 11 and 12 for /s, /u and /p match the ones the create
                ' collection gives the same switches.
                .SharedValuesGroupIndex = 10
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "run task as user"
            '------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "run command as user"
                .Switch = "/u"
                .SharedValuesGroupIndex = 11
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION

            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "password"
            '----------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "password"

                .Switch = "/p"
                ' Same /u dependency policy text as the create and WaitFor send password items.
                .DependencyPolicies = "/u^14~24"
                .SharedValuesGroupIndex = 12
                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "trigger_id"
            '------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "trigger ID(s)"
                ' The only required item here; its display name speaks of one or more IDs, which
                ' are entered in a single text box without AutoQuote.
                .Switch = "/tid"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "Help"
            '-------------------
            CurrentItem = New MyCommandItem
            ' Help is built with New rather than InitializeMyCommandItem and lands in slot 4.
            With CurrentItem
                CurrentItemIndex += 1
                CurrentSYNTAX_POSITION += 1
                .Index = CurrentItemIndex

                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' Count = 4 + 1 = 5, taken from the last index so that it includes any item added
            ' above.
            .Count = CurrentItemIndex + 1

        End With

    End Function


End Module
