Friend Module Query_Session
    ''' <summary>
    ''' Builds the query session options: a name or ID, /server:, four display flags and help, each
    ''' one position above the last.
    ''' </summary>
    Public Function InitializeQuerySessionData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeQuerySessionData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            globalNextSyntaxPosition_ += 1


            itemSyntaxPos = globalNextSyntaxPosition_

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            ' For example, a global of 4 on entry becomes 5. This option then gets 6, /server:
            ' gets 7, the flags get 8 to 11 and help gets 12.
            itemSyntaxPos += 1


            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Session Name/User Name/Session ID"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox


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

            'start writing the command string
            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            ' Defaults are reloaded so that AutoQuote and ConcatenateTextValueToPrevText from
            ' /server: are not carried into this switch, which takes no value.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Display current line settings"
            currentMyCommandItem.Switch = "/mode"


            ' InputControlType 2 is used in these lists only for switches that take no value, and
            ' none of those sets AutoQuote.
            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            'start writing the command string
            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            itemSyntaxPos += 1
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Display current flow-control settings"
            currentMyCommandItem.Switch = "/flow"


            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string


            'start writing the command string
            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            ' Index is read from arrayItemIndex after it is raised. A new flag therefore needs the
            ' reload, the increments and then the assignments, in that order.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Display current connect settings"
            currentMyCommandItem.Switch = "/connect"


            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox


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
            currentMyCommandItem.DisplayName = "Display current counter information"
            currentMyCommandItem.Switch = "/counter"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ' ReDim Preserve grows the array by one and keeps the earlier options. For example,
            ' index 5 gives six slots.
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string


            Dim helpItem As New MyCommandItem

            ' Help comes last, so it takes the highest position in this list.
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
