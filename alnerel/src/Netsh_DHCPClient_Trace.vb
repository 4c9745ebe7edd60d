''' <summary>
''' Builds the end-of-branch list for dhcpclient trace: a required combo that chooses enable or
''' disable, then a Help item with switch ?. The position starts at 3, and each item bumps it before
''' use, so the combo is at 4 and Help at 5. That places both one past the Trace item's 3 in the
''' parent list.
''' </summary>
Module Netsh_DHCPClient_Trace

    Function InitializeNetshDHCPClientTraceData() As MyCommandItemCollection

        InitializeNetshDHCPClientTraceData = Nothing
        InitializeNetshDHCPClientTraceData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPClientTraceData.IsEndOfBranch = True
        InitializeNetshDHCPClientTraceData.CurrentlySelectedItemIndex = -1

        With InitializeNetshDHCPClientTraceData

            Dim i As Integer = -1
            Dim DefSyntaxPos As Integer = 3

            Dim localItem As MyCommandItem
            localItem = InitializeMyCommandItem()
            i += 1
            DefSyntaxPos += 1
            localItem.Index = i
            localItem.DisplayName = "Enable/Disable"
            localItem.InputControlType = InputControlTypeEnum.ComboBox

            ' The enable/disable choice is marked required, unlike the parameter combo under the
            ' advfirewall Show global properties.
            localItem.IsRequired = True

            ' Two slots with Count 2, one for each DisplayName/Switch pair written below.
            localItem.ComboBoxItems.Item = New MyComboBoxItemStruct(0 To 1) {}
            localItem.ComboBoxItems.Count = 2

            Call IncrementComboIndex(True, True)

            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable"
            localItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"

            localItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            localItem.SyntaxPosition = DefSyntaxPos

            ReDim Preserve .Item(0 To i)
            .Item(i) = localItem

            'Add "Help" command:

            Dim localHelpCommand As MyCommandItem

            ' localHelpCommand is not initialized through InitializeMyCommandItem, so every field
            ' not set below keeps its default.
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

            ' The combo and Help items leave i at 1, so Count is 2.
            .Count = i + 1

        End With 'InitializeNetshDHCPClientTrace

    End Function

End Module
