''' <summary>
''' Builds the option list for one command as a MyCommandItemCollection: a server name, a printer
''' name, a detail-display check box and a trailing help item. Each entry is made the same way: a
''' fresh item from InitializeMyCommandItem, the next zero-based index and the next syntax position,
''' its fields filled in, then the Item array grown by one to hold it. The shared counter
''' globalNextSyntaxPosition_ is read and advanced once at the start, so the order in which these
''' builders are called decides where the positions begin.
''' </summary>
Module LpQuery

    Public Function InitializeLpQueryData() As MyCommandItemCollection

        Dim lpQueryObjectsColl_ As MyCommandItemCollection
        With lpQueryObjectsColl_

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the zero-based Item range, so the collection starts with no entry
            ' selected.
            .CurrentlySelectedItemIndex = -1


            Dim newitem_ As New MyCommandItem
            Dim newItemIndex_ As Integer = -1

            '-----------------------------------------------------------
            '>>> syntax position : 1.1
            '-----------------------------------------------------------
            globalNextSyntaxPosition_ += 1
            ' Positions run on from the shared counter: if globalNextSyntaxPosition_ was 10, it
            ' becomes 11 here and the four items below take 12, 13, 14 and 15, because each block
            ' adds one before assigning.
            Dim objectSyntaxPosition_ As Integer = globalNextSyntaxPosition_


            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem()
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1


            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "Server Name"
            newitem_.Switch = "-S"
            ' The same group number 54 is given to the Server Name item built by
            ' InitializeLprData.
            newitem_.SharedValuesGroupIndex = 54 '<---
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            ' ReDim Preserve keeps the items already stored while raising the upper bound to the
            ' new index, so newItemIndex_ must be advanced before this line.
            .Item(newItemIndex_) = newitem_
            '<<<<<


            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem()
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "Printer Name"
            newitem_.Switch = "-P"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
                ReDim Preserve .Item(newItemIndex_)
                .Item(newItemIndex_) = newitem_
            '<<<<<

            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "display details "
            newitem_.Switch = "-l"
            newitem_.InputControlType = InputControlTypeEnum.CheckBox
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
                ReDim Preserve .Item(newItemIndex_)
                .Item(newItemIndex_) = newitem_
            '<<<<<


            '-----------------------------------------------------------
            Dim newitem_help As New MyCommandItem
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1


            newitem_help.Index = newItemIndex_
            newitem_help.DisplayName = "Help"
            newitem_help.Switch = "/?"
            newitem_help.ExecuteOnDBLClick = True
            newitem_help.PermanentBgColor = globalHelpItemBackgroundColoR_
            newitem_help.IsHelpItem = True
            ' The help item is made with New instead of InitializeMyCommandItem and comes last, so
            ' it takes the highest index and syntax position.
            newitem_help.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_help
            '<<<<<

            .Count = newItemIndex_ + 1

            ' Count was set just above to the last index plus one: with indices 0 to 3 it is 4,
            ' matching the Item array length.
            Return lpQueryObjectsColl_

        End With

    End Function

End Module
