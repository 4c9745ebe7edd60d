''' <summary>
''' Builds the leaf list of inputs for adding members on the NFS server: computer name, user name
''' (-u) and password (-p), followed by two required text fields for the group name and its host
''' names. Each item starts from InitializeMyCommandItem, gets the next index and is appended by
''' growing the array one slot at a time. Syntax positions come from the shared counter
''' globalNextSyntaxPosition_, which this function advances only once, so a caller building sibling
''' branches has to reset it itself, as the client builder does.
''' </summary>
Module NFSAdmin_Server_AddMembers

    Function InitializeNFSAdminServerAddMembersData() As MyCommandItemCollection

        With InitializeNFSAdminServerAddMembersData
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1

            Dim myCommandItem As New MyCommandItem
            Dim itemIdx As Integer = -1
            ' With the counter at 10 it becomes 11, giving positions 12, 13, 14, then 16 and 17
            ' after the skip below.
            globalNextSyntaxPosition_ += 1
            Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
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
            ' The password carries a dependency rule keyed on the -u switch and is flagged as a
            ' password field.
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "password" : myCommandItem.Switch = "-p" : myCommandItem.DependencyPolicies = "-u^14~24"
            myCommandItem.IsPassword = True : myCommandItem.SharedValuesGroupIndex = 53
            myCommandItem.InputControlType = InputControlTypeEnum.TextBox : myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem
            ' Leaves one position unused, 15 in the trace above, between the password and the
            ' group name.
            currentSyntaxPosition += 1

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "group name" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            ' The group name and host names have no switch and are the only required items in this
            ' list.
            myCommandItem.IsRequired = True
            IncrementComboIndex(True, True)
            myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            myCommandItem = InitializeMyCommandItem() : itemIdx += 1 : currentSyntaxPosition += 1
            myCommandItem.Index = itemIdx : myCommandItem.DisplayName = "host name(s)" : myCommandItem.InputControlType = InputControlTypeEnum.TextBox
            myCommandItem.IsRequired = True : IncrementComboIndex(True, True)
            myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            myCommandItem.SyntaxPosition = currentSyntaxPosition
            ReDim Preserve .Item(itemIdx) : .Item(itemIdx) = myCommandItem

            ' Five items, so Count is 5.
            .Count = itemIdx + 1
        End With

    End Function

End Module
