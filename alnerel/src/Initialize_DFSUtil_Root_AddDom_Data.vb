' Builds the field list for adding a domain-based namespace root. It has four entries: a required
' UNC entry taken whole from a shared builder, a Namespace Version input offering v1 or v2, a
' free-text Comment, and Help. Positions are counted in a local copy of globalNextSyntaxPosition_,
' so this builder leaves the global unchanged and its entries follow the caller's depth in order.
' ExtractDataOfSelectedItemOnly is False here, as in the other field lists, while the menu
' builders set it True.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Root_AddDom_Data

    Function InitializeDFSUtilRootAddDomData() As MyCommandItemCollection
        Dim myCommandItemOptionS_ As New MyCommandItem
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' With the global at 3 on entry, the four entries take positions 4, 5, 6 and 7, and
            ' Count ends at 4.
            Dim syntaxPositioN_ As Integer = globalNextSyntaxPosition_

            'item start
            indeX += 1
            syntaxPositioN_ += 1
            ReDim Preserve .Item(indeX)
            ' The shared item's own Index, SyntaxPosition and IsRequired are overwritten on the
            ' next lines, so it takes this list's numbering and is always required here.
            .Item(indeX) = _DFSUtil_Namespace_UNC_Shared_Switch.InitializeDFSUtilNamespaceUNCSharedSwitchData()
            .Item(indeX).Index = indeX
            .Item(indeX).SyntaxPosition = syntaxPositioN_
            .Item(indeX).IsRequired = True
            'item end


            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "Namespace Version"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextAndComboBox
            myCommandItemOptionS_.AutoQuote = True '3-27-2010
            ' This call with True, True must come before the two SetComboBoxData calls, which each
            ' take their index argument from IncrementComboIndex(False, False); add any new combo
            ' entry after it, in display order.
            Call Declarations.IncrementComboIndex(True, True)
            Call SetComboBoxData(myCommandItemOptionS_.ComboBoxItems, "Version 1", "v1", IncrementComboIndex(False, False))
            Call SetComboBoxData(myCommandItemOptionS_.ComboBoxItems, "Version 2", "v2", IncrementComboIndex(False, False))
            myCommandItemOptionS_.ForceTextValueColorToSwitchColor = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_
            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_

            'add comment
            myCommandItemOptionS_ = InitializeMyCommandItem()
            indeX += 1
            syntaxPositioN_ += 1
            myCommandItemOptionS_.Index = indeX
            myCommandItemOptionS_.DisplayName = "Comment"
            myCommandItemOptionS_.InputControlType = InputControlTypeEnum.TextBox
            myCommandItemOptionS_.AutoQuote = True
            myCommandItemOptionS_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemOptionS_.SyntaxPosition = syntaxPositioN_
            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCommandItemOptionS_

            'help item start
            Dim myCmdItem As New MyCommandItem
            indeX += 1
            syntaxPositioN_ += 1
            myCmdItem.Index = indeX
            myCmdItem.DisplayName = "Help"
            myCmdItem.Switch = "/?"
            myCmdItem.ExecuteOnDBLClick = True
            myCmdItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            myCmdItem.IsHelpItem = True
            myCmdItem.SyntaxPosition = syntaxPositioN_

            ReDim Preserve .Item(indeX)
            .Item(indeX) = myCmdItem
            'help item end

            .Count = indeX + 1
        End With
        Return myCommandItemCollectioN_
    End Function

End Module
