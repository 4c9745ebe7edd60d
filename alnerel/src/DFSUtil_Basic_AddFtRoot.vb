Module DFSUtil_Basic_AddFtRoot
    ''' <summary>
    ''' Builds the /addftroot options: server, share, a required comment, and Help. Server and share
    ''' come from shared builders, and only their index and position are set here.
    ''' </summary>
    Public Function InitializeDFSUtilBasicAddFtRootData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilBasicAddFtRootItmsColStr As New MyCommandItemCollection

        With myDfsUtilBasicAddFtRootItmsColStr

            ' no need to display all of the details for each item 
            ' in this collection
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myCommandItemStr As New MyCommandItem

            Dim nIndex As Integer = -1

            Dim localSyntaxPos As Integer = globalNextSyntaxPosition_

            ' the replica server name (shared among many sync comds)
            nIndex += 1
            ' The position is raised before the first item, so the base itself is never used in
            ' this list. The server is at base + 1, share + 2, comment + 3 and help + 4.
            localSyntaxPos += 1

            ReDim Preserve .Item(nIndex)
            .Item(nIndex) = InitializeDFSUtilServerSharedSwitchData()

            .Item(nIndex).index = nIndex
            .Item(nIndex).SyntaxPosition = localSyntaxPos

            ' the disabled share item (shared with other addftroot and addroot sync commands)
            nIndex += 1
            localSyntaxPos += 1

            ReDim Preserve .Item(nIndex)
            ' This share builder is shared with other commands, so a change to it also affects
            ' those commands.
            .Item(nIndex) = InitializeDFSUtilShareSharedSwitchData()

            .Item(nIndex).index = nIndex
            .Item(nIndex).SyntaxPosition = localSyntaxPos

            ' now we add the ft root comment item
            myCommandItemStr = InitializeMyCommandItem()


            nIndex += 1
            localSyntaxPos += 1

            myCommandItemStr.index = nIndex
            myCommandItemStr.DisplayName = "Comment"
            ' The switch ends in a colon, and the item is flagged to concatenate its text value
            ' with the preceding text. AutoQuote is also set for the typed comment.
            myCommandItemStr.Switch = "/comment:"
            myCommandItemStr.IsRequired = True
            myCommandItemStr.InputControlType = InputControlTypeEnum.TextBox
            myCommandItemStr.AutoQuote = True
            myCommandItemStr.ConcatenateTextValueToPrevText = True
            myCommandItemStr.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItemStr.SyntaxPosition = localSyntaxPos

            ReDim Preserve .Item(nIndex)
            .Item(nIndex) = myCommandItemStr


            ' ==============================================================
            ' quick check help section
            ' ==============================================================


            nIndex += 1
            localSyntaxPos += 1

            ' add the help entry item
            ReDim Preserve .Item(nIndex)
            .Item(nIndex).index = nIndex
            .Item(nIndex).DisplayName = "Help"
            .Item(nIndex).Switch = "/?"
            .Item(nIndex).ExecuteOnDBLClick = True
            .Item(nIndex).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(nIndex).IsHelpItem = True
            .Item(nIndex).SyntaxPosition = localSyntaxPos

            ' Four items leave nIndex at 3, so the count is 4.
            .Count = (nIndex + 1)
        End With

        Return myDfsUtilBasicAddFtRootItmsColStr

    End Function
End Module
