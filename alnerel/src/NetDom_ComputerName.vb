Module NetDom_ComputerName
    'used for switches exclusive to the computername command

    Public Function InitializeNetDomComputerNameData() As MyCommandItemCollection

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
        ' -1 so the first increment yields index 0.
        Dim CMDIDX As Integer = -1         'initialize the array
        ' The first entry lands at position 3. The twelve entries here span positions 3 to 14.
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
        ' The slot must exist before it is assigned. Preserve keeps the earlier entries.
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachineSharedSwitchData()
        ' The index and position are overwritten here. Shared entries sit at different places per
        ' list; for example, the domain user entry is index 3 here but index 2 in the Add list.
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos

        'used for computer machine user name
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachineUserSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '--------------------------------------------------------------------------------------------------------------------------------
        'used for computer name pwd machine account on its member domain 
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachinePasswordSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '---------------------------------------------------------------------------------------------------------------

        'Provides Domain User name for account used when performing ldap calls and authentication
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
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

        '------------------------------------------------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Use secure credentials popup"
        TempCMD.Switch = "/securepasswordprompt"
        ' A bare flag with no value, like the other type 2 entries.
        TempCMD.InputControlType = InputControlTypeEnum.CheckBox
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD


        'This is where the data collection is taken from the InFormData to build the command in the scrolling list below
        '----------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Add New Alternate DNS Name"
        TempCMD.Switch = "/add:"
        ' The five actions /add:, /remove:, /makeprimary:, /enumerate and /verify are all marked
        ' required, and each one lists the other four as exclusions. Adding a sixth action means
        ' adding it to all five lists and giving it the other five.
        TempCMD.ExclusiveList = "/remove:-/MakePrimary:-/Enumerate-/verify-"
        TempCMD.IsRequired = True
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        ' The name is typed after the switch, which already ends in ":".
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Remove Alternate DNS Name"
        TempCMD.Switch = "/remove:"
        ' Lists the other four actions; keep this in step with the other four lists.
        TempCMD.ExclusiveList = "/add:-/MakePrimary:-/Enumerate-/verify-"
        TempCMD.IsRequired = True
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Make Primary Name"
        TempCMD.Switch = "/makeprimary:"
        ' Lists the other four actions. Entries here are written as "/MakePrimary:", while the
        ' switch itself is "/makeprimary:".
        TempCMD.ExclusiveList = "/add:-/remove:-/Enumerate-/verify-"
        TempCMD.IsRequired = True
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Enumerate"
        TempCMD.Switch = "/enumerate"
        ' Lists the other four actions without their colons, matching how each of those switches
        ' is written.
        TempCMD.ExclusiveList = "/add:-/MakePrimary:-/remove:-/verify-"
        ' The ":" separator is kept apart from "/enumerate", because the switch may also be given
        ' with no list value at all.
        TempCMD.ComboboxOnlySwitch = ":"
        TempCMD.InputControlType = InputControlTypeEnum.CheckBoxAndCombobox

        ' The count and the array bound must agree: a count of 3 matches an upper bound of 2,
        ' giving slots 0 to 2.
        TempCMD.ComboBoxItems.Count = 3
        ' ReDim without Preserve starts the combo list empty, so any prior items are dropped.
        ReDim TempCMD.ComboBoxItems.Item(2)
        TempCMD.ComboBoxItems.Item(0).DisplayName = "All Names"
        ' The switch values are lower case, while the display names are spaced for reading.
        TempCMD.ComboBoxItems.Item(0).Switch = "allnames"
        TempCMD.ComboBoxItems.Item(1).DisplayName = "Alternate Names"
        TempCMD.ComboBoxItems.Item(1).Switch = "alternatenames"
        TempCMD.ComboBoxItems.Item(2).DisplayName = "Primary Name"
        TempCMD.ComboBoxItems.Item(2).Switch = "primaryname"
        TempCMD.IsRequired = True

        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "Verify"
        TempCMD.Switch = "/verify"
        ' Lists the other four actions; /verify takes no value.
        TempCMD.ExclusiveList = "/add:-/remove:-/Enumerate-/makeprimary:-"
        TempCMD.IsRequired = True
        TempCMD.InputControlType = InputControlTypeEnum.CheckBox
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        ' Help is always appended last, after every action.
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
