Module Risetup
    ''' <summary>
    ''' Builds the remote install setup list: three options and help. None carries an exclusion or
    ''' dependency, so any mix may be chosen. Because /auto takes a file value, the rule above keeps
    ''' ExtractDataOfSelectedItemOnly false.
    ''' </summary>
    Public Function InitializeRisetupData() As MyCommandItemCollection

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
            .CurrentlySelectedItemIndex = -1
        End With

        Dim CurrentCommandItem As New MyCommandItem
        Dim mySyntaxElementIndex As Integer = -1
        ' One step per call on the shared counter. With 0 on entry, it becomes 1 and the four
        ' items get positions 2 to 5.
        globalNextSyntaxPosition_ += 1
        With CommandItemCollection
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "add new image"
                .Switch = "/add"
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
                .DisplayName = "check server"
                .Switch = "/check"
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
                .DisplayName = "unattended setup info file"
                ' Unlike the colon switches in the other lists, /auto is not concatenated with its
                ' value. The file name is only auto-quoted.
                .Switch = "/auto"
                .FileFilterString = "Information files(*.inf)|*.inf"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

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

            ' Four items leave the last index at 3, so Count is 4.
            .Count = mySyntaxElementIndex + 1
        End With
        Return CommandItemCollection

    End Function
End Module
