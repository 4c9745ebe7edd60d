''' <summary>
''' Builds the input items for the command line in the COMMAND comment, which takes a zone name and
''' a GUID. The shared switch item goes in slot 0, then the two required arguments, then Help. ii
''' sets each slot and Index, and i_syntax_order sets a rising SyntaxPosition.
''' </summary>
Module DNSCMD_Zone_DeleteSKD
    Function InitializeDNSCMDZoneDeleteSKDData() As MyCommandItemCollection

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
        '   dnscmd [ServerName] /Zone_DeleteSKD ZoneName GUID


        '   SHARED SWITCHES
        '   ---------------
        ii += 1
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = InitializeDNSCMDServerSharedSwitchData()

        '   ZONE NAME
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        ' Positions traced: Zone name 5, GUID 7, Help 8.
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "Zone name"
        nn.InputControlType = InputControlTypeEnum.TextBox
        nn.IsRequired = True
        nn.AutoQuote = True
        nn.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        nn.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = nn

        '   GUID
        '   ------------
        nn = InitializeMyCommandItem()

        ii += 1
        i_syntax_order += 2

        nn.Index = ii
        nn.DisplayName = "GUID"
        nn.InputControlType = InputControlTypeEnum.TextBox
        ' Both arguments are required and have no Switch, so they are the bare positional values
        ' ZoneName and GUID, in that order.
        nn.IsRequired = True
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

        ' As in the other lists, Help is built with New rather than InitializeMyCommandItem and is
        ' marked by IsHelpItem.
        p_mnuHELP.Index = ii
        p_mnuHELP.DisplayName = "Help"
        p_mnuHELP.Switch = "/?"
        p_mnuHELP.PermanentBgColor = globalHelpItemBackgroundColoR_
        p_mnuHELP.IsHelpItem = True
        p_mnuHELP.SyntaxPosition = i_syntax_order
        ReDim Preserve rr.Item(ii)
        rr.Item(ii) = p_mnuHELP

        ' ii ends at 3, so Count is 4: the shared item, Zone name, GUID and Help.
        rr.Count = ii + 1
        Return rr
    End Function

End Module
