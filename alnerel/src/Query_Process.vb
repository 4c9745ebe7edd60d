Friend Module Query_Process
    ''' <summary>
    ''' Builds the options under query process: a target to match, /id:, /server: and help.
    ''' Positions rise by one per option, in the order they are added.
    ''' </summary>
    Public Function InitializeQueryProcessData() As MyCommandItemCollection

        Dim currentMyCommandItem As New MyCommandItem


        With InitializeQueryProcessData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim arrayItemIndex As Integer = -1
            Dim itemSyntaxPos As Integer
            globalNextSyntaxPosition_ += 1


            itemSyntaxPos = globalNextSyntaxPosition_

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            arrayItemIndex += 1
            ' For example, a global of 4 on entry becomes 5. The options then get 6, 7 and 8, and
            ' help gets 9.
            itemSyntaxPos += 1


            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "Process ID/User Name/Session Name/Program Name"
            ' This ExclusiveList holds the session ID option's /id: switch text. That option's
            ' list holds this DisplayName in turn, so the two must be renamed together.
            currentMyCommandItem.ExclusiveList = "/id:-"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            currentMyCommandItem.AutoQuote = True


            ' Called with both flags before any entry is added. Each further entry is another
            ' SetComboBoxData call that takes the next IncrementComboIndex() value.
            IncrementComboIndex(True, True) 'reset
            ' "*" is the value offered for listing the processes of all sessions.
            SetComboBoxData(currentMyCommandItem.ComboBoxItems, "list processes for all sessions", "*", IncrementComboIndex())


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string

            currentMyCommandItem = InitializeMyCommandItem() 'initialize structure


            ' Defaults were loaded again just above. This keeps the combo entries and
            ' ExclusiveList of the first option out of this one.
            arrayItemIndex += 1
            itemSyntaxPos += 1

            'start writing the command string
            currentMyCommandItem.Index = arrayItemIndex
            currentMyCommandItem.DisplayName = "session ID"
            currentMyCommandItem.Switch = "/id:"
            currentMyCommandItem.ExclusiveList = "-Process ID/User Name/Session Name/Program Name-"

            currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

            currentMyCommandItem.AutoQuote = True
            ' Set on every option here whose switch ends in a colon.
            currentMyCommandItem.ConcatenateTextValueToPrevText = True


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
            currentMyCommandItem.ConcatenateTextValueToPrevText = True


            currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            currentMyCommandItem.SyntaxPosition = itemSyntaxPos 'last number must always be written in syntax positions
            ReDim Preserve .Item(arrayItemIndex)
            .Item(arrayItemIndex) = currentMyCommandItem
            'end writing the command string


            Dim helpItem As New MyCommandItem

            ' Help is built with New rather than InitializeMyCommandItem, so it holds only the
            ' type defaults. It is added last and takes the highest position.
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
