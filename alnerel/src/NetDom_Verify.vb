''' <summary>
''' Builds the option list for a verify command. It reuses four entries from the shared Netdom
''' machine, domain, machine-user and machine-password builders, then appends a secure-prompt check
''' box and a Help entry. Entries are appended with ReDim Preserve, with Index equal to the slot and
''' SyntaxPosition three ahead.
''' </summary>
Module NetDom_Verify
    Public Function InitializeNetDomVerifyData() As MyCommandItemCollection

        InitializeNetDomVerifyData.ExtractDataOfSelectedItemOnly = False
        InitializeNetDomVerifyData.IsEndOfBranch = True
        InitializeNetDomVerifyData.CurrentlySelectedItemIndex = -1
            
        ' k equals i + 3 throughout: the machine entry gets Index 0 and SyntaxPosition 3, and Help
        ' ends at Index 5 and SyntaxPosition 8.
        Dim i As Integer = -1
        Dim k As Integer = 2

        i = i + 1
        k = k + 1
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = InitializeNetdomMachineSharedSwitchData()
        ' Index and SyntaxPosition are written onto the stored element after assignment, because
        ' the shared builder cannot know where the entry sits in this list.
        InitializeNetDomVerifyData.Item(i).Index = i
        InitializeNetDomVerifyData.Item(i).SyntaxPosition = k

        i = i + 1
        k = k + 1
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = InitializeNetdomDomainSharedSwitchData()
        InitializeNetDomVerifyData.Item(i).Index = i
        ' This list marks the domain entry required on top of whatever the shared builder sets.
        InitializeNetDomVerifyData.Item(i).IsRequired = True
        InitializeNetDomVerifyData.Item(i).SyntaxPosition = k

        i = i + 1
        k = k + 1
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = InitializeNetdomMachineUserSharedSwitchData()
        InitializeNetDomVerifyData.Item(i).Index = i
        InitializeNetDomVerifyData.Item(i).SyntaxPosition = k

        i = i + 1
        k = k + 1
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = InitializeNetdomMachinePasswordSharedSwitchData()
        InitializeNetDomVerifyData.Item(i).Index = i
        InitializeNetDomVerifyData.Item(i).SyntaxPosition = k

        Dim tmpCommandItem As New MyCommandItem
        tmpCommandItem = InitializeMyCommandItem()

        i = i + 1
        k = k + 1
        tmpCommandItem.Index = i
        tmpCommandItem.DisplayName = "Use secure credentials popup"
        tmpCommandItem.Switch = "/securepasswordprompt"
        tmpCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = tmpCommandItem

        'Add Help Item
        Dim HelpCommandItem As New MyCommandItem

        i = i + 1
        k = k + 1
        HelpCommandItem.Index = i
        HelpCommandItem.DisplayName = "Help"
        HelpCommandItem.Switch = "/?"
        HelpCommandItem.ExecuteOnDBLClick = True
        HelpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpCommandItem.IsHelpItem = True
        HelpCommandItem.SyntaxPosition = k
        ReDim Preserve InitializeNetDomVerifyData.Item(i)
        InitializeNetDomVerifyData.Item(i) = HelpCommandItem

        ' Count ends at 6: five option entries plus Help.
        InitializeNetDomVerifyData.Count = i + 1

    End Function

End Module
