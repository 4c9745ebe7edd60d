''' <summary>
''' Builds the item collection for the w32tm /monitor branch: four switches that take a value
''' (domain, computers, threads, IP protocol) and a /nowarn check box, numbered 0 to 4 with
''' SyntaxPosition 3 to 7. It follows the same counter, ReDim Preserve and store sequence as the
''' other W32Time modules. The IP protocol item is the only one that builds its combo entries in
''' place, through IncrementComboIndex and SetComboBoxData, instead of taking a shared list.
''' </summary>
Module W32Time_Monitor
    'Name: W32Time_Monitor
    'Purpose: Use to monitor time data on computers that are online within a domain.
    ' /threads:20
    ' /ipprotocol: v4
    Function InitializeW32TimeMonitorData() As MyCommandItemCollection
        Dim oW32TimeMonitor As New MyCommandItemCollection
        With oW32TimeMonitor
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 sits below the first Index, 0, so no item starts selected.
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'Domain name
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Domain name"
            oCmdItem.Switch = "/domain:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Computer(s)
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Computer(s)"
            oCmdItem.Switch = "/computers:"
            ' Unlike the other text boxes in this collection, Computer(s) does not set AutoQuote.
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Threads
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Threads"
            oCmdItem.Switch = "/threads:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'IP protocol
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "IP protocol"
            oCmdItem.Switch = "/ipprotocol:"
            oCmdItem.InputControlType = InputControlTypeEnum.ComboBox
            oCmdItem.AutoQuote = True
            ' The result of this call is discarded; it runs once before the entries, and each
            ' entry then takes its index argument from a further call with False, False, so the v4
            ' entry is added before v6.
            IncrementComboIndex(True, True)
            ' Each call pairs two strings, "v4" with "4" and then "v6" with "6", and stores them
            ' into this item's ComboBoxItems.
            SetComboBoxData(oCmdItem.ComboBoxItems, "v4", "4", IncrementComboIndex(False, False))
            SetComboBoxData(oCmdItem.ComboBoxItems, "v6", "6", IncrementComboIndex(False, False))
            ' Of all the items built in these files, only this one sets
            ' ForceTextValueColorToSwitchColor.
            oCmdItem.ForceTextValueColorToSwitchColor = True
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'Skip warning message
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Skip warning message"
            oCmdItem.Switch = "/nowarn"
            oCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            ' Five blocks leave itemIx at 4, giving Count 5.
            .Count = itemIx + 1
        End With
        Return oW32TimeMonitor
    End Function
End Module ' Use to monitor time data on computers that are online within a domain.
