Friend Module Mstsc_Edit
    ''' <summary>
    ''' Builds the option list under mstsc /edit: one required .rdp file path. It raises
    ''' globalNextSyntaxPosition_ by one and never sets it back.
    ''' </summary>
    Public Function InitializeMstscEditData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeMstscEditData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            globalNextSyntaxPosition_ += 1


            itemSyntaxPos = globalNextSyntaxPosition_

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            ' The first option sits one past the raised global position. For example, a global of
            ' 6 on entry becomes 7, and this option gets 8.
            itemSyntaxPos += 1


            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Connection File"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox


            currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen 'when textbox button is clicked
            currentMyCommandItem.IsRequired = True
            currentMyCommandItem.AutoQuote = True
            ' The filter uses description|pattern pairs. More file types are added as further
            ' pairs joined by |.
            currentMyCommandItem.FileFilterString = "Remote Desktop Protocol files(*.rdp)|*.rdp"

            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            ' Count is one more than the last index. With a single option, index 0 gives a Count
            ' of 1.
            .Count = arrayItemIndex + 1 'add the number of items in this collection


            'end writing the command string



        End With
    End Function

End Module
