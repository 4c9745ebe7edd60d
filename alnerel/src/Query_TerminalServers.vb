Friend Module Query_TerminalServers
    ''' <summary>
    ''' Builds the query termserver options: server name, /domain:, /address, /continue and help.
    ''' </summary>
    Public Function InitializeQueryTerminalServersData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeQueryTerminalServersData
            .ExtractDataOfSelectedItemOnly = False
            ' Every option list here sets IsEndOfBranch. The Mstsc and Query menus, which hold
            ' child lists, leave it unset.
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based array, so no option index is selected at the start.
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            globalNextSyntaxPosition_ += 1


            itemSyntaxPos = globalNextSyntaxPosition_

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            ' For example, a global of 2 on entry becomes 3. The options then get 4 to 7, and help
            ' gets 8.
            itemSyntaxPos += 1


            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Server Name"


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
            currentMyCommandItem.DisplayName = "domain"
            currentMyCommandItem.Switch = "/domain:"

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
            ' /domain: do not reach this switch, which takes no value.
            arrayItemIndex += 1
            itemSyntaxPos += 1
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Display network and node addresses for each server"
            currentMyCommandItem.Switch = "/address"


            ' Type 2 is used here only for switches that take no value.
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
            currentMyCommandItem.DisplayName = "Prevent pauses after displaying information screens"
            currentMyCommandItem.Switch = "/continue"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox

            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string


            Dim helpItem As New MyCommandItem

            arrayItemIndex += 1
            itemSyntaxPos += 1
            'start writing the command string
            helpItem.Index = arrayItemIndex
            helpItem.DisplayName = "Help"
            helpItem.Switch = "/?"

            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True


            ' Help is added last, so its position is the highest in the list.
            helpItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = helpItem
            'end writing the command string

            .Count = arrayItemIndex + 1 'add the number of items in this collection



        End With
    End Function
End Module
