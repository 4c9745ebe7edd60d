Module TAPIConfig_MakeDefault
    ''' <summary>
    ''' Same layout as the install list, but with only partition name and domain and no force
    ''' default option.
    ''' </summary>
    Public Function InitializeTAPIConfigMakeDefaultData() As MyCommandItemCollection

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
        ' One step on the shared counter per call. With 3 on entry, it becomes 4 and the two items
        ' get 5 and 6.
        globalNextSyntaxPosition_ += 1
        With CommandItemCollection
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "directory Partition Name"
                .Switch = "/directory:"
                ' Group 51 ties this item to the partition item in Install and PublishSCP, so the
                ' number must match theirs.
                .SharedValuesGroupIndex = 51
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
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
                .DisplayName = "domain Name"
                .Switch = "/domain:"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            ' Two items leave the last index at 1, so Count is 2.
            .Count = mySyntaxElementIndex + 1
        End With

        Return CommandItemCollection

    End Function
End Module
