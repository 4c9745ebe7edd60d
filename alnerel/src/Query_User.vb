Friend Module Query_User
    ''' <summary>
    ''' Builds the query user options: a user, a session name or ID, /server: and help, numbered
    ''' upward from one past the raised global.
    ''' </summary>
    Public Function InitializeQueryUserData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeQueryUserData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            globalNextSyntaxPosition_ += 1


            itemSyntaxPos = globalNextSyntaxPosition_

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            itemSyntaxPos += 1


            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "User Name/Session Name/Session ID"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

            ' This is the only list here that offers the Users browse type. Mstsc_Edit uses
            ' FileOpen instead.
            currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users 'when textbox button is clicked
            currentMyCommandItem.AutoQuote = True


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            itemSyntaxPos += 1

            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "terminal server"
            currentMyCommandItem.Switch = "/server:"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

            currentMyCommandItem.AutoQuote = True
            ' Set on every option here whose switch ends in a colon.
            currentMyCommandItem.ConcatenateTextValueToPrevText = True


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            Dim helpItem As New MyCommandItem

            ' For example, if the first option is at 6, /server: is at 7 and help is at 8.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            'start writing the command string
            helpItem.Index = arrayItemIndex
            helpItem.DisplayName = "Help"
            helpItem.Switch = "/?"

            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True


            helpItem.SyntaxPosition = itemSyntaxPos
            'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            ' Count is set only after the last slot is filled. It is one more than the last index,
            ' so index 2 gives a Count of 3.
            .Item(arrayItemIndex) = helpItem
            'end writing the command string
            .Count = arrayItemIndex + 1 'add the number of items in this collection
        End With

    End Function
End Module
