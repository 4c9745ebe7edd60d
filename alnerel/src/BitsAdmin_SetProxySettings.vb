Module BitsAdmin_SetProxySettings

    ''' <summary>
    ''' Fields for /setproxysettings: the shared switches, the job at position 5, the proxy usage
    ''' at 6, and for the OVERRIDE usage the proxy list at 7 and the bypass list at 8.
    ''' </summary>
    Public Function InitializeBitsAdminSetProxySettingsData() As MyCommandItemCollection

        With InitializeBitsAdminSetProxySettingsData
            .ExtractDataOfSelectedItemOnly = False 'because it doesn't have any sub commands of its own
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myItem As New MyCommandItem
            Dim myInd As Integer = -1
            Dim mySyntaxPos As Integer = 4
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData
            ' Index is reset after the copy so it matches this slot.
            .Item(myInd).Index = myInd
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData
            .Item(myInd).Index = myInd
            myInd += 1
            mySyntaxPos += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
            .Item(myInd).Index = myInd
            .Item(myInd).SyntaxPosition = mySyntaxPos
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Usage"
            ' An upper bound of 3 gives four entries, matching Count = 4.
            ReDim myItem.ComboBoxItems.Item(3)
            myItem.ComboBoxItems.Count = 4
            myItem.ComboBoxItems.Item(0).DisplayName = "Use the proxy settings of Internet Explorer"
            myItem.ComboBoxItems.Item(0).Switch = "PRECONFIG"
            myItem.ComboBoxItems.Item(1).DisplayName = "Detect the proxy settings automatically"
            myItem.ComboBoxItems.Item(1).Switch = "AUTODETECT"
            myItem.ComboBoxItems.Item(2).DisplayName = "Do not use a proxy server"
            myItem.ComboBoxItems.Item(2).Switch = "NO_PROXY"
            myItem.ComboBoxItems.Item(3).DisplayName = "Use the proxy list and bypass list given here"
            myItem.ComboBoxItems.Item(3).Switch = "OVERRIDE"
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.ComboBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            ' Only read with the OVERRIDE usage: a comma-delimited list of proxy servers.
            myItem.DisplayName = "Proxy List"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            ' Only read with the OVERRIDE usage: hosts that bypass the proxy, "NULL" for none.
            myItem.DisplayName = "Proxy Bypass List"
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.AutoQuote = True
            myItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' Six entries, indices 0 to 5.
            .Count = myInd + 1
        End With
    End Function

End Module
