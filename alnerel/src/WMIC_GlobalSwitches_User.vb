''' <summary>
''' Builds a two-entry MyCommandItemCollection: one required domain-and-user text value with a Users
''' browse dialog, followed by a help item. The value item is joined to the preceding text instead
''' of standing apart. Like the other builders, it advances the shared globalNextSyntaxPosition_
''' once and numbers its items onward from it.
''' </summary>
Module WMIC_GlobalSwitches_User

    Public Function InitializeWMICGlobalSwitchesUserData() As MyCommandItemCollection

        Dim wmicGlblSwitchesUserObjColl_ As MyCommandItemCollection
        With wmicGlblSwitchesUserObjColl_

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            Dim newitem_ As New MyCommandItem
            Dim newItemIndex_ As Integer = -1

            '-----------------------------------------------------------
            '>>> syntax position : 4.1
            '-----------------------------------------------------------
            globalNextSyntaxPosition_ += 1
            ' If the shared counter was 5, it becomes 6 here and the user item and help item take
            ' syntax positions 7 and 8.
            Dim objectSyntaxPosition_ As Integer = globalNextSyntaxPosition_


            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem()
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "domain \ user"
            newitem_.Switch = ":"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.BrowseDialogType = BrowseDialogTypeStruct.Users
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            ' With both concatenate flags set, the ":" switch and the user value are joined to the
            ' previous text.
            newitem_.ConcatenateTextValueToPrevText = True
            newitem_.ConcatenateSwitchToPrevText = True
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
            newitem_help.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            ' After this the highest index is 1, so Count below becomes 2.
            .Item(newItemIndex_) = newitem_help
            '<<<<<

            .Count = newItemIndex_ + 1

            Return wmicGlblSwitchesUserObjColl_

        End With

    End Function

End Module
