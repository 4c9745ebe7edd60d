''' <summary>
''' Builds the option list for a delete command as one leaf collection. It holds four switch
''' checkboxes ("/p", "/f", "/s", "/q"), a text box for "/a:", the required files or directories to
''' delete and a closing Help item "/?". Unlike the DFS builders it does not read
''' globalNextSyntaxPosition_. Numbering starts from a fixed base of 2, so the seven items take
''' positions 3 to 9 in the order they are built. The options use the group 1 background colour, the
''' target box uses group 2 and Help uses the help colour.
''' </summary>
Module Delete
#Region "Function: InitializeDeleteData"
    ''// collection of delete items ///
    Public Function InitializeDeleteData() As MyCommandItemCollection
        Dim deleteData As New MyCommandItemCollection, DeleteItem As MyCommandItem = Nothing

        With deleteData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim mvIndex As Integer = -1
            ' A fixed base: the first item gets 3, and because positions rise with each item, the
            ' options always precede the target path and Help comes last at 9.
            Dim syntaxPosition As Integer = 2

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Prompt For Confirmation"
                ' "/p" at position 3; "/f", "/s" and "/q" follow at 4, 5 and 6, each a checkbox
                ' with no typed value.
                .Switch = "/p"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Force Deleting Of Read-Only Files"
                .Switch = "/f"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Delete Specified Files From All Sub-directories"
                .Switch = "/s"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Quiet Mode"
                .Switch = "/q"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Delete Files Based On Attributes"
                ' The switch ends in a colon and the item is a text box flagged
                ' ConcatenateTextValueToPrevText. That sets the typed value to be joined to the
                ' text before it instead of standing as a separate argument.
                .Switch = "/a:"
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 7, after the four checkboxes.
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            DeleteItem = InitializeMyCommandItem()
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Files Or Directories To Delete"
                ' The only item in this collection flagged IsRequired.
                .IsRequired = True
                ' Uses FileOpen_Folder where the DFS builders use Folder, matching a target that
                ' may be a file or a directory.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' The group 2 colour sets the target apart from the group 1 options above it.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            ''// Help ///
            DeleteItem = Nothing
            mvIndex += 1 : syntaxPosition += 1
            With DeleteItem
                .Index = mvIndex
                .DisplayName = "Help"
                ' Placed last at position 9 and flagged both IsHelpItem and ExecuteOnDBLClick; the
                ' latter flag is also set on the top-level DFS Help entry.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve deleteData.Item(mvIndex)
            deleteData.Item(mvIndex) = DeleteItem

            ''// out //
            .Count = mvIndex + 1
        End With

        ' Count is 7, mvIndex having reached 6.
        Return deleteData
    End Function
#End Region
End Module
