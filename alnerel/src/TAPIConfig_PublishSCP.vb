Module TAPIConfig_PublishSCP
    ''' <summary>
    ''' Builds the options for one tapicfg subcommand. Partition name is required; domain and force
    ''' default are optional. No item excludes another.
    ''' </summary>
    Public Function InitializeTAPIConfigPublishSCPData() As MyCommandItemCollection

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
        ' Only one step is added to the shared counter, though three positions are used. With 7 on
        ' entry, it becomes 8 and the items get 9, 10 and 11.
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
                ' The partition item in Install and MakeDefault uses the same group 51. All three
                ' must keep one number to stay in one shared-values group.
                .SharedValuesGroupIndex = 51
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                ' Both text items end their switch in a colon and are joined to it directly.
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

            CurrentCommandItem = InitializeMyCommandItem()
            With CurrentCommandItem
                mySyntaxElementIndex += 1
                currentSyntaxPosition += 1
                .Index = mySyntaxElementIndex
                .DisplayName = "force default"
                .Switch = "/forcedefault"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = currentSyntaxPosition
            End With
            ReDim Preserve .Item(mySyntaxElementIndex)
            .Item(mySyntaxElementIndex) = CurrentCommandItem

            ' Three items leave the last index at 2, so Count is 3.
            .Count = mySyntaxElementIndex + 1
        End With

        Return CommandItemCollection

    End Function
End Module
