''' <summary>
''' Builds the input items for the command line shown in the COMMAND comment. The user chooses
''' either a "/dsprimary" store, with optional /dp and /forest switches, or a "/primary" store, with
''' an optional file name. Slot 0 holds the shared switch item, ii sets each later slot and Index,
''' and i_syntax_order gives rising positions, with Help last. Items that belong to one store carry
''' a DependencyPolicies string beginning with that store's switch value.
''' </summary>
Module DNSCMD_TrustAnchorsResetType
    Function InitializeDNSCMDTrustAnchorsResetTypeData() As MyCommandItemCollection

        'Objects used in this function
        '------------------------------
        Dim nn As MyCommandItem
        Dim rr As New MyCommandItemCollection
        Dim ii As Integer

        '   INITIALIZE RR
        '   ------------
        rr.ExtractDataOfSelectedItemOnly = False
        rr.IsEndOfBranch = True
        rr.CurrentlySelectedItemIndex = -1

        '   INITIALIZE NN
        '   ------------
        nn = New MyCommandItem

        ii = -1
        Dim i_syntax_order As Integer = 3

        '   COMMAND
        '   -------
        '   dnscmd [ServerName] /TrustAnchorsResetType {/dsprimary [/dp] [/forest] | /primary [Filename]} 


        '   SHARED SWITCHES
        '   ---------------
        ii += 1
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = InitializeDNSCMDServerSharedSwitchData()

        '   STORE
        '   -------------
        nn = InitializeMyCommandItem()

        ii += 1
        ' Store takes position 4 after a single step. The rest follow: /dp 5, /forest 6, file name
        ' 8, Help 9.
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "Store"
        nn.InputControlType = InputControlTypeEnum.TextAndComboBox
        nn.IsRequired = True
        nn.AutoQuote = True
        IncrementComboIndex(True, True)
        ' The combo values are the switches themselves, so the chosen entry supplies the switch
        ' text rather than a plain argument.
        SetComboBoxData(nn.ComboBoxItems, "DS Primary", "/dsprimary", IncrementComboIndex(False, False))
        SetComboBoxData(nn.ComboBoxItems, "Primary", "/primary", IncrementComboIndex(False, False))
        nn.ForceTextValueColorToSwitchColor = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn


        '   DP
        '   -------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "DP"
        nn.Switch = "/dp"
        ' "/dsprimary" matches the first Store combo value; /forest uses the same string, so both
        ' checkboxes are keyed to that choice.
        nn.DependencyPolicies = "/dsprimary^1~2"
        nn.InputControlType = InputControlTypeEnum.CheckBox
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn


        '   FOREST
        '   -------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 1

        nn.Index = ii
        nn.DisplayName = "replicate to all DNS servers in the forest"
        nn.Switch = "/forest"
        nn.DependencyPolicies = "/dsprimary^1~2"
        nn.InputControlType = InputControlTypeEnum.CheckBox
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn


        '   TRUSTANCHORS ZONE FILE NAME
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "trustanchors zone file name"
        ' This policy begins with "/primary", the second Store value. IsRequired False and the
        ' FileSave browse dialog below match the optional [Filename] in the COMMAND comment.
        nn.DependencyPolicies = "/primary^14~24"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        nn.IsRequired = False
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn


        '   SHOW HELP
        '   -------------
        Dim p_mnuHELP As New MyCommandItem

        ii += 1
        i_syntax_order += 1

        p_mnuHELP.Index = ii
        p_mnuHELP.DisplayName = "Help"
        p_mnuHELP.Switch = "/?"
        p_mnuHELP.PermanentBgColor = globalHelpItemBackgroundColoR_
        p_mnuHELP.IsHelpItem = True
        p_mnuHELP.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = p_mnuHELP


        ' ii ends at 5, so Count is 6: the shared item, Store, /dp, /forest, file name and Help.
        rr.Count = ii + 1
        Return rr
    End Function

End Module
