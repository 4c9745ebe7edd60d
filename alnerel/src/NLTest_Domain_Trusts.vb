''' <summary>
''' Builds the leaf option collection for NLTest's domain-trusts command: the shared server switch,
''' five trust-filter checkboxes and a Verbose checkbox. The five filters are tagged ExclusiveToAll,
''' while the server switch and Verbose are tagged ExemptFromExclusiveToAll, so code reading these
''' flags can tell the filters apart from the other two. Each entry grows the Item array by one with
''' ReDim Preserve and takes its array slot as Index and a rising SyntaxPosition. Count is set once
''' at the end.
''' </summary>
Module NLTest_Domain_Trusts
    Public Function InitializeNLTestDomain_TrustsData() As MyCommandItemCollection
        Dim empty As New MyCommandItemCollection  'Contains empty item
        empty.ExtractDataOfSelectedItemOnly = False 'Always return value in empty item
        empty.IsEndOfBranch = True
        empty.CurrentlySelectedItemIndex = -1


        Dim item As New MyCommandItem
        Dim index As Integer = -1
        ' syntaxPosition starts at 1; the server entry takes 2 and each later entry steps by 2,
        ' giving 4, 6, 8, 10, 12 and 14.
        Dim syntaxPosition As Integer = 1

        ''''''''''''''''''''''''''''''''''
        ' COMMON SWITCHES FOR ALL SYNTAXES
        ''''''''''''''''''''''''''''''''''
        index = index + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve empty.Item(index)
        empty.Item(index) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        empty.Item(index).Index = index
        empty.Item(index).SyntaxPosition = syntaxPosition
        ' Marking the server switch exempt keeps it outside the ExclusiveToAll group formed by the
        ' trust filters below.
        empty.Item(index).ExemptFromExclusiveToAll = True

        index = index + 1
        ' With a step of 2, All_Trusts lands on 4, leaving 3 unused between it and the server
        ' switch.
        syntaxPosition = syntaxPosition + 2  'Increment by any other number that is divisible by 1
        ' item is reassigned from InitializeMyCommandItem for each entry, so a flag set on one
        ' entry, such as ExclusiveToAll, is not carried into the next.
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "All_Trusts"
        item.Switch = "/all_trusts"
        ' ExclusiveToAll is set in the same way on All_Trusts, Direct_In, Direct_Out, Forest and
        ' Primary, putting all five trust filters in one group.
        item.ExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 2  'Increment by any other number that is divisible by 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Direct_In"
        item.Switch = "/direct_in"
        item.ExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 2  'Increment by any other number that is divisible by 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Direct_Out"
        item.Switch = "/direct_out"
        item.ExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 2  'Increment by any other number that is divisible by 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Forest"
        item.Switch = "/forest"
        item.ExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 2  'Increment by any other number that is divisible by 1
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Primary"
        item.Switch = "/primary"
        item.ExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item

        index = index + 1
        syntaxPosition = syntaxPosition + 2
        item = InitializeMyCommandItem()
        item.Index = index
        item.DisplayName = "Verbose"
        item.Switch = "/v"
        ' Verbose, at position 14, is exempt rather than exclusive, matching the server switch
        ' instead of the filters.
        item.ExemptFromExclusiveToAll = True
        item.InputControlType = InputControlTypeEnum.CheckBox
        item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve empty.Item(index)
        empty.Item(index) = item


        '''''''''''''''''''''''''''''
        ' STOP ADDING ITEMS HERE
        '''''''''''''''''''''''''''''
        empty.Count = index + 1

        ' Seven entries were added in slots 0 through 6, so Count was set to 7.
        Return empty
    End Function
End Module
