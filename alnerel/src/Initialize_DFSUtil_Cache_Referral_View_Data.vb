''' <summary>
''' Builds the end-of-branch collection for viewing the referral cache: a free-text Level field and
''' a Help item. Instead of changing globalNextSyntaxPosition_, it copies it into a local counter
''' and raises that once per item. The fields therefore get consecutive positions after the current
''' depth, and the shared counter needs no restoring.
''' </summary>
Module Initialize_DFSUtil_Cache_Referral_View_Data
    Function InitializeDFSUtilCacheReferralViewData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = False
        result.IsEndOfBranch = True
        result.CurrentlySelectedItemIndex = -1

        Dim tmpCommandItem As New MyCommandItem
        Dim index As Integer = -1

        With result

            ' If the shared counter is 3 here, Level gets 4 and Help gets 5.
            Dim syntaxPosition As Integer = globalNextSyntaxPosition_

            tmpCommandItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1
            tmpCommandItem.Index = index
            tmpCommandItem.DisplayName = "Level"
            tmpCommandItem.InputControlType = _
                InputControlTypeEnum.TextBox
            ' Level is auto-quoted but sets no IsRequired, unlike the two fields of the
            ' active-target leaf.
            tmpCommandItem.AutoQuote = True
            tmpCommandItem.PermanentBgColor = _
                globalItemGroup_1_BackgroundColoR_
            tmpCommandItem.SyntaxPosition = syntaxPosition

            ReDim Preserve result.Item(index)
            result.Item(index) = tmpCommandItem

            tmpCommandItem = New MyCommandItem
            index += 1
            syntaxPosition += 1
            tmpCommandItem.Index = index
            tmpCommandItem.DisplayName = "Help"
            tmpCommandItem.Switch = "/?"
            tmpCommandItem.ExecuteOnDBLClick = True
            tmpCommandItem.PermanentBgColor = _
            globalHelpItemBackgroundColoR_
            tmpCommandItem.IsHelpItem = True
            tmpCommandItem.SyntaxPosition = syntaxPosition

            ReDim Preserve .Item(index)
            result.Item(index) = tmpCommandItem

            .Count = index + 1

        End With

        Return result
    End Function
End Module
