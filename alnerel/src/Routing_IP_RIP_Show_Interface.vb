''' <summary>
''' Supplies the two entries offered after the RIP show interface command, an interface name and a
''' help entry, in an end-of-branch collection that the show menu stores as the children of its
''' interface entry.
''' </summary>
Module Routing_IP_RIP_Show_Interface

    Public Function InitializeNetshRoutingIPRIPShowInterfaceData() As MyCommandItemCollection

        ' Count 2 and the literal bound in ReDim Item(1) must be kept in step: slots 0 and 1.
        Initializenetshroutingipripshowinterfacedata.Count = 2
        ReDim Initializenetshroutingipripshowinterfacedata.Item(1)
        Initializenetshroutingipripshowinterfacedata.ExtractDataOfSelectedItemOnly = False
        Initializenetshroutingipripshowinterfacedata.IsEndOfBranch = True
        Initializenetshroutingipripshowinterfacedata.CurrentlySelectedItemIndex = -1
        Initializenetshroutingipripshowinterfacedata.ParentName = "Netsh routing IP RIP Show Interface"

        Initializenetshroutingipripshowinterfacedata.Item(0).Index = 0
        Initializenetshroutingipripshowinterfacedata.Item(0).DisplayName = "Interface Name"
        Initializenetshroutingipripshowinterfacedata.Item(0).Switch = "name="
        ' Group 43 ties this name to the name fields in the set interface and show flags
        ' collections, which use the same number.
        Initializenetshroutingipripshowinterfacedata.Item(0).SharedValuesGroupIndex = 43
        Initializenetshroutingipripshowinterfacedata.Item(0).InputControlType = InputControlTypeEnum.TextBox
        Initializenetshroutingipripshowinterfacedata.Item(0).AutoQuote = True
        ' The NicName browse dialog offers a picker alongside typing; IsRequired is left unset
        ' here.
        Initializenetshroutingipripshowinterfacedata.Item(0).BrowseDialogType = BrowseDialogTypeStruct.NicName
        Initializenetshroutingipripshowinterfacedata.Item(0).ConcatenateTextValueToPrevText = True
        Initializenetshroutingipripshowinterfacedata.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Initializenetshroutingipripshowinterfacedata.Item(0).SyntaxPosition = 7

        Initializenetshroutingipripshowinterfacedata.Item(1).Index = 1
        Initializenetshroutingipripshowinterfacedata.Item(1).DisplayName = "Help"
        Initializenetshroutingipripshowinterfacedata.Item(1).Switch = "/?"
        Initializenetshroutingipripshowinterfacedata.Item(1).ExecuteOnDBLClick = True
        Initializenetshroutingipripshowinterfacedata.Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
        Initializenetshroutingipripshowinterfacedata.Item(1).IsHelpItem = True
        ' Help at 9 leaves position 8 unused, as in the flags collection.
        Initializenetshroutingipripshowinterfacedata.Item(1).SyntaxPosition = 9

        Return Initializenetshroutingipripshowinterfacedata

    End Function

End Module
