''' <summary>
''' Builds the command-item tree for starting, stopping and configuring the NFS client.
''' InitializeNFSAdminClientData makes a two-entry top level whose entries are alternatives, each
''' carrying its own sub-collection. The start/stop branch is filled by
''' InitializeNFSAdminClientStartStopData with connection fields and a required start/stop choice.
''' Both builders read and advance the shared counter globalNextSyntaxPosition_, so the top-level
''' builder resets it before each branch to give both branches the same base position.
''' </summary>
Module NFSAdmin_Client_StartStop

    Function InitializeNFSAdminClientStartStopData() As MyCommandItemCollection

        With InitializeNFSAdminClientStartStopData
            ' A leaf collection whose items are all gathered, not just the selected one, and no
            ' item starts selected.
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1

            Dim myCommandItem As New MyCommandItem
            Dim itemIdx As Integer = -1
            ' Trace: with the counter at 10 it becomes 11, and because each item adds one before
            ' use, the items get positions 12, 13, 14 and, after the skip below, 16.
            globalNextSyntaxPosition_ += 1
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            ' Computer name has no switch; group indices 54, 52 and 53 recur on the matching
            ' fields in the server add-members builder.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "Computer Name" : myCommandItem.SharedValuesGroupIndex = 54
            myCommandItem.InputControlType = InputControlTypeEnum.TextBox : myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "user name" : myCommandItem.Switch = "-u"
            myCommandItem.SharedValuesGroupIndex = 52
            myCommandItem.InputControlType = InputControlTypeEnum.TextBox : myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "password" : myCommandItem.Switch = "-p" : myCommandItem.DependencyPolicies = "-u^14~24"
            myCommandItem.IsPassword = True : myCommandItem.SharedValuesGroupIndex = 53
            myCommandItem.InputControlType = InputControlTypeEnum.TextBox : myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem
            ' Leaves one syntax position unused between the password and the setting.
            currentSyntaxPosition += 1

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "setting" : myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
            myCommandItem.IsRequired = True : myCommandItem.ForceTextValueColorToSwitchColor = True
            ' Called with (True, True) before the entries; each entry then takes its index from
            ' IncrementComboIndex(False, False).
            IncrementComboIndex(True, True)
            SetComboBoxData(myCommandItem.ComboBoxItems, "Start the client for NFS service", "start", IncrementComboIndex(False, False))
            SetComboBoxData(myCommandItem.ComboBoxItems, " stop the client for NFS service", "stop", IncrementComboIndex(False, False))

            myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            ' Count is the number of filled slots, here 4.
            .Count = itemIdx + 1
        End With

    End Function

End Module

Module NFSAdmin_Client
    Function InitializeNFSAdminClientData() As MyCommandItemCollection

        With InitializeNFSAdminClientData
            ' Only the selected entry's data is extracted, so the two entries act as alternatives.
            .ExtractDataOfSelectedItemOnly = True : .CurrentlySelectedItemIndex = -1

            Dim itemIdx As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

            itemIdx += 1
            ' Resetting before each sub-builder undoes the increment the previous builder made, so
            ' both branches number their items from the same base, e.g. 11 and then 12 onward for
            ' each.
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx)
            .Item(itemIdx).DisplayName = "start/stop client" : .Item(itemIdx).FullName = "Start or stop client for NFS service"
            ' The top-level position is fixed at 8 rather than taken from the counter.
            .Item(itemIdx).SyntaxPosition = 8 : .Item(itemIdx).Index = itemIdx
            .Item(itemIdx).SubCommandsCollection = InitializeNFSAdminClientStartStopData()

            itemIdx += 1
            globalNextSyntaxPosition_ = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx)
            .Item(itemIdx).DisplayName = "configuration" : .Item(itemIdx).FullName = "settings for Client for NFS"
            ' Unlike the start/stop entry, this one adds the word config to the command.
            .Item(itemIdx).SyntaxPosition = 8 : .Item(itemIdx).Switch = "config" : .Item(itemIdx).Index = itemIdx
            .Item(itemIdx).SubCommandsCollection = InitializeNFSAdminClientConfigurationData()

            ' Two entries, so Count is 2.
            .Count = itemIdx + 1
        End With

    End Function
End Module
