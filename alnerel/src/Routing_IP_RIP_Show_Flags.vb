''' <summary>
''' Supplies the two entries offered after the RIP show flags command: an interface name and a help
''' entry. It is an end-of-branch collection that the show menu stores as the children of its flags
''' entry.
''' </summary>
Module Routing_IP_RIP_Show_Flags

    Public Function InitializeNetshRoutingIPRIPShowFlagsData() As MyCommandItemCollection

        ' Count is set first, but the bound 1 is a literal, so the two must be kept in step: Count
        ' 2 means slots 0 and 1.
        Initializenetshroutingipripshowflagsdata.Count = 2
        ReDim Initializenetshroutingipripshowflagsdata.Item(1)
        Initializenetshroutingipripshowflagsdata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowflagsdata.IsEndOfBranch = True
        Initializenetshroutingipripshowflagsdata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowflagsdata.ParentName = "Netsh routing IP RIP Show Flags"

        Initializenetshroutingipripshowflagsdata.Item(0).Index = 0
        Initializenetshroutingipripshowflagsdata.Item(0).DisplayName = "Interface Name"
        Initializenetshroutingipripshowflagsdata.Item(0).Switch = "name="
        ' Shares group index 43 with the name fields of the set interface and show interface
        ' collections; unlike the set interface name, IsRequired is left unset here.
        Initializenetshroutingipripshowflagsdata.Item(0).SharedValuesGroupIndex = 43
        Initializenetshroutingipripshowflagsdata.Item(0).BrowseDialogType = BrowseDialogTypeStruct.NicName
        Initializenetshroutingipripshowflagsdata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowflagsdata.Item(0).AutoQuote = True
        Initializenetshroutingipripshowflagsdata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowflagsdata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 follows the parent menu entries at 6.
        Initializenetshroutingipripshowflagsdata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowflagsdata.Item(1).Index = 1
        Initializenetshroutingipripshowflagsdata.Item(1).DisplayName = "Help"
        Initializenetshroutingipripshowflagsdata.Item(1).Switch = "/?"
        Initializenetshroutingipripshowflagsdata.Item(1).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowflagsdata.Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowflagsdata.Item(1).IsHelpItem = True
        ' Help sits at 9 while the name is at 7, leaving 8 unused; the other show collections also
        ' put help at 9.
        Initializenetshroutingipripshowflagsdata.Item(1).SyntaxPosition = 9

        Return Initializenetshroutingipripshowflagsdata

    End Function

End Module
