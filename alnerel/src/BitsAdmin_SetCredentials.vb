''' <summary>
''' Builds the field list for the set-credentials switch. It starts with the shared raw-return,
''' no-wrap and job items, then adds four required inputs for target, scheme, user name and
''' password. Items are appended one array slot at a time, and each gets its Index and, from the job
''' onward, its SyntaxPosition as it is added. This keeps array order and syntax order in the order
''' of the code. The collection is marked as the end of its branch.
''' </summary>
Module BitsAdmin_SetCredentials

    Public Function InitializeBitsAdminSetCredentialsData() As MyCommandItemCollection

        With InitializeBitsAdminSetCredentialsData
            .ExtractDataOfSelectedItemOnly = False 'because it doesn't have any sub commands of its own
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myItem As New MyCommandItem
            Dim myInd As Integer = -1
            Dim mySyntaxPos As Integer = 4
            myInd += 1
            ReDim Preserve .Item(myInd)
            ' The raw-return and no-wrap items keep whatever SyntaxPosition their shared builders
            ' give them; only Index is rewritten here.
            .Item(myInd) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData
            .Item(myInd).Index = myInd
            myInd += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData
            .Item(myInd).Index = myInd
            myInd += 1
            ' The job item is the first to take a position from this counter: 4 plus 1 gives 5.
            mySyntaxPos += 1
            ReDim Preserve .Item(myInd)
            .Item(myInd) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData
            .Item(myInd).Index = myInd
            .Item(myInd).SyntaxPosition = mySyntaxPos
            ' myItem is reloaded from InitializeMyCommandItem before each new field, so the field
            ' is built from that function's result rather than by editing the previous field's
            ' settings.
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Target"
            ' ReDim with upper bound 1 makes two entries, 0 and 1, and discards any entries
            ' already there; Count is set to 2 by hand to match.
            ReDim myItem.ComboBoxItems.Item(1)
            myItem.ComboBoxItems.Count = 2
            myItem.ComboBoxItems.Item(0).DisplayName = "Proxy"
            myItem.ComboBoxItems.Item(0).Switch = "proxy"
            myItem.ComboBoxItems.Item(1).DisplayName = "Server"
            myItem.ComboBoxItems.Item(1).Switch = "server"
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
            myItem.DisplayName = "Scheme"
            ' Upper bound 4 gives five scheme entries, so Count is 5; each entry keeps a display
            ' label and a lowercase Switch value.
            ReDim myItem.ComboBoxItems.Item(4)
            myItem.ComboBoxItems.Count = 5
            myItem.ComboBoxItems.Item(0).DisplayName = "Basic"
            myItem.ComboBoxItems.Item(0).Switch = "basic"
            myItem.ComboBoxItems.Item(1).DisplayName = "Digest"
            myItem.ComboBoxItems.Item(1).Switch = "digest"
            myItem.ComboBoxItems.Item(2).DisplayName = "NTLM"
            myItem.ComboBoxItems.Item(2).Switch = "ntlm"
            myItem.ComboBoxItems.Item(3).DisplayName = "negotiate"
            myItem.ComboBoxItems.Item(3).Switch = "negotiate"
            myItem.ComboBoxItems.Item(4).DisplayName = "Passport"
            myItem.ComboBoxItems.Item(4).Switch = "passport"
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
            myItem.DisplayName = "User Name"
            myItem.BrowseDialogType = BrowseDialogTypeStruct.Users
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.TextBox
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            myItem = InitializeMyCommandItem()
            myInd += 1
            mySyntaxPos += 1
            myItem.Index = myInd
            myItem.DisplayName = "Password"
            myItem.IsRequired = True
            myItem.InputControlType = InputControlTypeEnum.TextBox
            ' Of the four inputs, only the password is flagged with IsPassword.
            myItem.IsPassword = True
            myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myItem.SyntaxPosition = mySyntaxPos
            ReDim Preserve .Item(myInd)
            .Item(myInd) = myItem
            ' Seven items fill slots 0 to 6: the three shared switches plus target, scheme, user
            ' name and password, whose positions run 6, 7, 8 and 9.
            .Count = myInd + 1
        End With
    End Function

End Module
