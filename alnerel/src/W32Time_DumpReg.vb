Module W32Time_DumpReg
    'Name: W32Time_DumpReg
    'Purpose: Displays the contents of the registry tree after a given root entry.
    Function InitializeW32TimeDumpRegData() As MyCommandItemCollection
        ' Builds the option list for "w32tm /dumpreg".
        Dim oW32TimeDumpReg As New MyCommandItemCollection
        With oW32TimeDumpReg
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim oCmdItem As New MyCommandItem
            Dim itemIx As Integer = -1
            Dim synPos As Integer = 2 'syntax position

            'Sub key
            oCmdItem = InitializeMyCommandItem()
            itemIx += 1
            synPos += 1
            oCmdItem.Index = itemIx
            oCmdItem.DisplayName = "Sub key"
            oCmdItem.Switch = "/subkey:"
            oCmdItem.AutoQuote = True
            oCmdItem.InputControlType = InputControlTypeEnum.TextBox
            oCmdItem.ConcatenateTextValueToPrevText = True
            oCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oCmdItem.SyntaxPosition = synPos
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = oCmdItem

            'command switch 'w32tm /dumpreg'
            itemIx += 1
            synPos += 1
            ReDim Preserve .Item(itemIx)
            .Item(itemIx) = InitializeW32TimeComputerSharedSwitchData()
            ' The shared computer option comes after the sub key here. It therefore gets slot 1
            ' and syntax position 4, not the first place it has in config, query and resync.
            .Item(itemIx).Index = itemIx : .Item(itemIx).SyntaxPosition = synPos

            ' Two options give a Count of 2.
            .Count = itemIx + 1
        End With
        Return oW32TimeDumpReg
    End Function
End Module 'Displays the contents of the registry tree after a given root entry.
