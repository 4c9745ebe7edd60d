''' <summary>
''' Builds the end-of-branch list for Show &gt; Global properties: one combo box whose five entries
''' each pair a label with a switch such as ipsec or categories, followed by a Help item with switch
''' ?. Because this is a branch end, extraction is not limited to the selected item. Positions carry
''' on from the Show level, giving 5 to the combo and 6 to Help.
''' </summary>
Module Advfirewall_Show_GlobalProperties
    
    Function InitializeAdvfirewallShowGlobalPropertiesData() As MyCommandItemCollection

        InitializeAdvfirewallShowGlobalPropertiesData = Nothing
        InitializeAdvfirewallShowGlobalPropertiesData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallShowGlobalPropertiesData.IsEndOfBranch = True
        InitializeAdvfirewallShowGlobalPropertiesData.CurrentlySelectedItemIndex = -1

        With InitializeAdvfirewallShowGlobalPropertiesData

            Dim i As Integer = -1
            Dim DefSyntaxPos As Integer = 4

            Dim localItem As MyCommandItem
            ' The combo item starts from InitializeMyCommandItem, while the Help item below starts
            ' from Nothing.
            localItem = InitializeMyCommandItem()
            i += 1
            ' Each item bumps the position before it is used, which turns 4 into 5 here and into 6
            ' for Help.
            DefSyntaxPos += 1
            localItem.Index = i
            localItem.DisplayName = "Parameter"
            localItem.InputControlType = InputControlTypeEnum.ComboBox

            ' The array is sized for exactly five entries and Count is set to match, so adding an
            ' entry means changing both and adding its DisplayName/Switch pair below.
            localItem.ComboBoxItems.Item = New MyComboBoxItemStruct(0 To 4) {}
            localItem.ComboBoxItems.Count = 5

            ' This call comes before any entry is written; the slots filled below are whatever
            ' IncrementComboIndex returns, so the lines must stay in their order.
            Call IncrementComboIndex(True, True)

            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "IPSec specific settings."
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ipsec"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Stateful FTP support."
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "statefulftp"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Stateful PPTP support."
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "statefulpptp"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Main Mode settings."
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "mainmode"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show Firewall Categories"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "categories" '-cn

            localItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            localItem.SyntaxPosition = DefSyntaxPos

            ' i is 0 here, so this creates a one-element array that holds the combo item.
            ReDim Preserve .Item(0 To i)
            .Item(i) = localItem

            Dim localHelpCommand As MyCommandItem = Nothing

            i += 1
            DefSyntaxPos += 1
            localHelpCommand.Index = i
            localHelpCommand.DisplayName = "Help"
            localHelpCommand.Switch = "?"
            localHelpCommand.ExecuteOnDBLClick = True
            localHelpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            localHelpCommand.IsHelpItem = True
            localHelpCommand.SyntaxPosition = DefSyntaxPos

            ReDim Preserve .Item(0 To i)
            .Item(i) = localHelpCommand

            ' Two items leave i at 1, so Count is 2.
            .Count = i + 1

        End With 'InitializeAdvfirewallShowGlobalProperties

    End Function

End Module
