Module NetDom_Add
    Public Function InitializeNetDomAddData() As MyCommandItemCollection
        'This declaration is the main data collection for a commandline and will contain the whole 
        'series of commands that may be used with this type of commandline as well as a pointer to 
        'the next data level if there is one.
        Dim DATACOLLECTION As New MyCommandItemCollection
        ' Every entry in this list is read, not just the selected one, and no further data level
        ' follows this command.
        DATACOLLECTION.ExtractDataOfSelectedItemOnly = False
        DATACOLLECTION.IsEndOfBranch = True
        ' -1 is never a valid array index, so the list starts with no entry selected.
        DATACOLLECTION.CurrentlySelectedItemIndex = -1
        'The only reason for this Temp command is to enable the use of the InForm declarations
        'The array is used to hold the collection of command(s) used to build the commandline.
        Dim TempCMD As New MyCommandItem
        ' Starts at -1 so the first increment gives index 0 for the first entry.
        Dim CMDIDX As Integer = -1         'initialize the array
        ' Starts at 2, so the first entry gets position 3. Here the nine entries run from
        ' positions 3 to 11, with Help last.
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
        ' The array must be grown before the slot is assigned, or the assignment is out of range.
        ' Preserve keeps the entries already stored.
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomMachineSharedSwitchData()
        ' Index and position are set after the shared entry is assigned, because the same shared
        ' entry sits at different places in other lists.
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '---------------------------------------------------------------------------------------------------------------

        'used for domain machine name, pwd, domain name username and pwd
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = InitializeNetdomDomainSharedSwitchData()
        DATACOLLECTION.Item(CMDIDX).Index = CMDIDX
        DATACOLLECTION.Item(CMDIDX).SyntaxPosition = SyntaxPrecedencePos
        '------------------------------------------------------------------------------------------------------------------------------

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
        TempCMD.DisplayName = "Server"
        TempCMD.Switch = "/server:"
        ' Each excluded switch ends with "-". Server, OU and DC exclude each other in pairs:
        ' Server and DC each list /ou:, and OU lists both of them.
        TempCMD.ExclusiveList = "/ou:-"
        ' Type 1 is used here with switches that end in ":" and take a typed value.
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        TempCMD.ConcatenateTextValueToPrevText = True
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        'This is where the data collection is taken from the InFormData to build the command in the scrolling list below
        '----------------------------------------------------------------------------------------------------------
        TempCMD = InitializeMyCommandItem()
        CMDIDX += 1
        SyntaxPrecedencePos += 1
        TempCMD.Index = CMDIDX
        TempCMD.DisplayName = "OU"
        TempCMD.Switch = "/ou:"
        TempCMD.ExclusiveList = "/server:-/dc-"
        TempCMD.InputControlType = InputControlTypeEnum.TextBox
        ' OU paths can contain spaces and commas, so this entry is marked for quoting, unlike
        ' /server:.
        TempCMD.AutoQuote = True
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
        TempCMD.DisplayName = "Create DC Machine Account"
        TempCMD.Switch = "/DC"
        TempCMD.ExclusiveList = "/ou:-"
        ' Type 2 is used with bare flag switches that take no value.
        TempCMD.InputControlType = InputControlTypeEnum.CheckBox
        TempCMD.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCMD.SyntaxPosition = SyntaxPrecedencePos
        ReDim Preserve DATACOLLECTION.Item(CMDIDX)
        DATACOLLECTION.Item(CMDIDX) = TempCMD
        '--------------------------------------------------------------------------------------------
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
        ' Help is built from a plain New item rather than InitializeMyCommandItem. It is always
        ' added last, so it takes the highest index and position.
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
        ' CMDIDX is the last zero-based index, so the count is one more: 8 + 1 = 9 entries.
        DATACOLLECTION.Count = CMDIDX + 1

        Return DATACOLLECTION
    End Function
End Module
