Module NetDom_Join

    'Changed to a Function call rather than a Sub so that each form instance of this procedure will have 
    'it's own copy of the data rather than all sharing yhe same copy.
    Public Function InitializeNetDomJoinData() As MyCommandItemCollection
        'This declaration is the main data collection for a commandline and will contain the whole 
        'series of commands that may be used with this type of commandline as well as a pointer to 
        'the next data level if there is one.
        Dim DATACOLLECTION As New MyCommandItemCollection
        ' Every entry is read, and this is the last data level.
        DATACOLLECTION.ExtractDataOfSelectedItemOnly = False
        DATACOLLECTION.IsEndOfBranch = True
        DATACOLLECTION.CurrentlySelectedItemIndex = -1
        'The only reason for this Temp command is to enable the use of the InForm declarations
        'The array is used to hold the collection of command(s) used to build the commandline.
        Dim TempCMD As New MyCommandItem
        ' -1 so the first entry gets index 0.
        Dim CMDIDX As Integer = -1         'initialize the array
        ' The first position is 3. The twelve entries here run from 3 to 14, with Help at 14.
        Dim SyntaxPrecedencePos As Integer = 2
        '------------------------------------------------------------------------------------------------------------------
        'The entries below this point are perminant CmdLine stuff that does not need to be altered except for adding 
        '  additional commands as needed. These commands will generally become part of the NetDom.vb Declarations 
        '  area, the others will stay here but may be grouped into structures. The groups can be dumped
        '  from InFormData to be used
        '-------------------------------------------------------------------------------------------------------------
        'used for computer machine name, pwd, domain name username and pwd 
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ' The slot must be grown before assignment; Preserve keeps the earlier entries.
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachineSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos

        'used for domain machine name, pwd, domain name username and pwd
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        ' The domain entry sits at index 1 here, the same as in the Add list.
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomDomainSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        ' Joining needs a target domain, so the domain entry is marked required in this list only.
        ' This is set after assignment so it applies to the entry stored here.
        DATACOLLECTION.Item(CMDIDX).IsRequired = True


        'This is where the data collection is taken from the InFormData to build the command in the scrolling list below
        '----------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "OU"
        TempCMD.Switch = "/ou:"
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        TempCMD.AutoQuote = True
        TempCMD.ConcatenateTextValueToPrevText = True
        ' Unlike the Add list, the OU entry here has no exclusions and uses the group 3 colour.
        TempCMD.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD

        'provides Domain User name for account used when performing ldap calls and authentication
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        ' The domain user and password entries follow the OU entry here, so their positions differ
        ' from the Add list.
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomDomainUserSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '--------------------------------------------------------------------------------------------------------------------------------
        'domain password
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomDomainPasswordSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '---------------------------------------------------------------------------------------------------------------------------------

        'used for computer name user machine account on its member domain 
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        ' The machine user and password entries come after the domain credentials in this list,
        ' the reverse of the ComputerName list.
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachineUserSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos

        'used for computer name pwd machine account on its member domain 
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachinePasswordSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos

        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Pre-created computer account password"
        ' Marked as a password and quoted. It shares the group 2 colour with /readonly, grouping
        ' the two switches for a pre-created account.
        TempCMD.Switch = "/passwordM:"
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        TempCMD.IsPassword = True
        TempCMD.AutoQuote = True
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Read only"
        TempCMD.Switch = "/readonly"
        TempCMD.InputControlType = InputControlTypeEnum.CheckBox
        TempCMD.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '----------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Re-Boot"
        TempCMD.Switch = "/reboot"
        ' The ":" is kept separate so /reboot can be given alone or with a typed value after it.
        TempCMD.TextboxOnlySwitch = ":"
        ' Type 6 is used only by this entry in these lists.
        TempCMD.InputControlType = InputControlTypeEnum.TextAndCheckBox
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '---------------------------------------------------------------------

        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Use secure credentials popup"
        TempCMD.Switch = "/securepasswordprompt"
        TempCMD.InputControlType = InputControlTypeEnum.CheckBox
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '-------------------------------------------------------------------------------------------

        Dim temp As New MyCommandItem
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        temp.Index = CMDIDX
        temp.DisplayName = "Help"
        temp.Switch = "/?"
        temp.ExecuteOnDBLClick = True
        temp.PermanentBgColor = globalHelpItemBackgroundColoR_
        temp.IsHelpItem = True
        temp.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = temp
        ' The last index is 11, so the count is 12.
        DATACOLLECTION.Count = CMDIDX + 1

        Return DATACOLLECTION
    End Function

End Module
