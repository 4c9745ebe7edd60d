''' <summary>
''' Builds the waitfor command as a two-level tree. InitializeWaitForData makes a branch collection
''' with send, wait and Help entries. It hangs the leaf collections from InitializeWaitForSendData
''' and InitializeWaitForWaitData under the first two as SubCommandsCollection. Each leaf builder
''' grows its Item array one slot per item and numbers syntax positions from the shared
''' globalNextSyntaxPosition_, moving it on by one. The branch resets that counter to its own
''' position before each leaf call, so both alternatives start from the same syntax position.
''' </summary>
Module WaitFor_Send

    Public Function InitializeWaitForSendData() As MyCommandItemCollection

        ' WAITFOR/SEND

        With InitializeWaitForSendData
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1


            Dim CurrentItem As MyCommandItem
            CurrentItem = Nothing
            ' -1 so the first increment gives slot 0; index and position then rise together for
            ' each item.
            Dim CurrentItemIndex As Integer = -1

            ' One step of the shared counter per call. For example, a counter of 4 set by the
            ' caller becomes 5, and the six items take 6 through 11.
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

                .InputControlType = InputControlTypeEnum.TextBox
                ' Here /s is auto-quoted and has no shared values group, unlike /s in the event
                ' trigger collections.
                .AutoQuote = True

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
                .DisplayName = "run as user ([Domain\]User) "
                .Switch = "/u"

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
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
                .DisplayName = "user password"

                .Switch = "/p"
                ' Same /u dependency policy text as the event trigger password items.
                .DependencyPolicies = "/u^14~24"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsPassword = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "send signal"
            '-------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "send signal"

                .Switch = "/si"

                .InputControlType = InputControlTypeEnum.CheckBox
                ' IsChecked, IsCheckedInListview, IsReadOnly and IsRequired are all set True
                ' together, so /si is marked checked and read-only from the moment the collection
                ' is built.
                .IsCheckedInListview = True
                .IsReadOnly = True
                .IsRequired = True
                .IsChecked = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION

            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Signal Name"
            '-------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "Signal Name"
                ' Carries no Switch; its syntax position is one above that of /si.
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem

            ' ITEM "Help"
            '-------------------
            CurrentItem = New MyCommandItem
            ' Help is made with New and numbered inside the With block, landing in slot 5.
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

            ' Count = 5 + 1 = 6.
            .Count = CurrentItemIndex + 1

        End With

    End Function

End Module


Module WaitFor_Wait


    Public Function InitializeWaitForWaitData() As MyCommandItemCollection

        ' WAITFOR/WAIT

        With InitializeWaitForWaitData
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1


            Dim CurrentItem As MyCommandItem
            CurrentItem = Nothing
            Dim CurrentItemIndex As Integer = -1

            ' The branch resets the counter before this call to the same value it used for the
            ' send leaf, so these three items reuse the positions of the first three send items.
            globalNextSyntaxPosition_ += 1 '//n+1
            Dim CurrentSYNTAX_POSITION As Integer = globalNextSyntaxPosition_

            ' ITEM "Timeout"
            '---------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "waiting Timeout (Seconds)"

                .Switch = "/t"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "SignalName"
            '---------------------------
            CurrentItem = InitializeMyCommandItem()
            CurrentItemIndex += 1
            CurrentSYNTAX_POSITION += 1

            With CurrentItem
                .Index = CurrentItemIndex
                .DisplayName = "Signal Name"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentSYNTAX_POSITION
            End With
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex) = CurrentItem


            ' ITEM "Help"
            '-------------------
            CurrentItem = New MyCommandItem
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

            ' Count = 2 + 1 = 3.
            .Count = CurrentItemIndex + 1

        End With

    End Function


End Module

Module WaitFor

    ''' <summary>
    ''' Returns the branch collection, whose first two slots each carry a leaf collection and whose
    ''' third is Help.
    ''' </summary>
    Public Function InitializeWaitForData() As MyCommandItemCollection

        'WAITFOR
        With InitializeWaitForData
            ' Branch flags: only the selected entry's data is taken, and -1 means none is
            ' selected; IsEndOfBranch is not set here, unlike in the leaves.
            .ExtractDataOfSelectedItemOnly = True : .CurrentlySelectedItemIndex = -1


            Dim CurrentItemIndex As Integer = -1

            ' Trace with the counter at n on entry: it becomes n+1, which is kept as
            ' CurrentSYNTAX_POSITION and given to all three entries of this collection.
            globalNextSyntaxPosition_ += 1 '//n+1
            Dim CurrentSYNTAX_POSITION As Integer = globalNextSyntaxPosition_

            CurrentItemIndex += 1
            ' Resetting the counter before the leaf call means the send leaf moves it to n+2 and
            ' numbers its six items n+3 to n+8.
            globalNextSyntaxPosition_ = CurrentSYNTAX_POSITION
            ' The fields are set directly on the fresh slot after ReDim Preserve, which requires
            ' MyCommandItem to be a value type, since a reference-type slot would start as
            ' Nothing; FullName is empty and no Switch is given.
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex).DisplayName = "send signal" : .Item(CurrentItemIndex).FullName = "" : .Item(CurrentItemIndex).SyntaxPosition = CurrentSYNTAX_POSITION : .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).SubCommandsCollection = InitializeWaitForSendData()

            CurrentItemIndex += 1
            ' Undoes the send leaf's step, so the wait leaf also starts from n+2 and its items
            ' take n+3 to n+5.
            globalNextSyntaxPosition_ = CurrentSYNTAX_POSITION
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex).DisplayName = "wait for signal" : .Item(CurrentItemIndex).FullName = "" : .Item(CurrentItemIndex).SyntaxPosition = CurrentSYNTAX_POSITION : .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).SubCommandsCollection = InitializeWaitForWaitData()

            'ITEM "Help"
            CurrentItemIndex += 1
            ' Resets the counter once more, so after return it holds n+1, exactly one above its
            ' value on entry.
            globalNextSyntaxPosition_ = CurrentSYNTAX_POSITION
            ' This Help entry gets only its name, position, switch, index and ExecuteOnDBLClick,
            ' without the IsHelpItem flag or colour that the leaves' Help items carry.
            ReDim Preserve .Item(CurrentItemIndex) : .Item(CurrentItemIndex).DisplayName = "Help" : .Item(CurrentItemIndex).SyntaxPosition = CurrentSYNTAX_POSITION : .Item(CurrentItemIndex).Switch = "/?" : .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            ' Count = 2 + 1 = 3 entries.
            .Count = CurrentItemIndex + 1
        End With

    End Function

End Module
