Friend Module Reset_Session
    ''' <summary>
    ''' Builds the reset session options: a required session ID or name, /server:, /v and help.
    ''' </summary>
    Public Function InitializeResetSessionData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeResetSessionData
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
            currentMyCommandItem.DisplayName = "Session ID/Session Name"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

            ' IsRequired is set only here and on the .rdp file of mstsc /edit, across all these
            ' lists.
            currentMyCommandItem.IsRequired = True
            currentMyCommandItem.AutoQuote = True


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            ' Defaults were reloaded above, so IsRequired from the first option is not carried
            ' into /server:.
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

            'start writing the command string
            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            ' The reload keeps AutoQuote and ConcatenateTextValueToPrevText from /server: out of
            ' /v.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Display information about actions being performed"
            currentMyCommandItem.Switch = "/v"
            ' Type 2 is used here only for switches that take no value.
            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            Dim helpItem As New MyCommandItem

            ' For example, a global of 7 on entry becomes 8. The options then get 9 to 11, and
            ' help gets 12.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            'start writing the command string
            helpItem.Index = arrayItemIndex
            helpItem.DisplayName = "Help"
            helpItem.Switch = "/?"

            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True


            helpItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = helpItem
            'end writing the command string

            .Count = arrayItemIndex + 1 'add the number of items in this collection

        End With
    End Function
End Module
