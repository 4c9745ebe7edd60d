' Builds the leaf option list for the /sitecosting entry: the namespace name, an Action combo
' offering display, enable and disable, a Verbose check box and a help entry, in that order.
' Positions are derived from globalNextSyntaxPosition_ as the parent raised it before this call.
' Only the local copy is advanced, so the shared value is left as it was found. Every entry is
' added by enlarging the Item array with ReDim Preserve and writing the new last slot.
Imports alnerel.Functions
Module DFSUtil_Advanced_SiteCosting
    Public Function InitializeDFSUtilAdvancedSiteCostingData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvSiteCostingItmsColStr As New MyCommandItemCollection
        ' These leaf-list flags differ from the parent list: selection-only extraction is off,
        ' IsEndOfBranch is on, and no entry starts out selected.
        myDfsUtilAdvSiteCostingItmsColStr.ExtractDataOfSelectedItemOnly = False
        myDfsUtilAdvSiteCostingItmsColStr.IsEndOfBranch = True
        myDfsUtilAdvSiteCostingItmsColStr.CurrentlySelectedItemIndex = -1

        Dim myCommandItemStr As New MyCommandItem
        Dim nIndex As Integer = -1

        Dim localSyntaxPos As Integer = globalNextSyntaxPosition_

        ' the dfs name server shared switch
        nIndex += 1
        ReDim Preserve myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex)
        ' The index and position set after the shared item is stored replace whatever the shared
        ' builder put there; the name item keeps the base position, one below the parent switch.
        myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex) = InitializeDFSUtilDFSNameSharedSwitchData()
        myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex).index = nIndex
        myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex).SyntaxPosition = localSyntaxPos

        ' now we add the Action to perform item
        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        ' The +2 leaves a gap for the /sitecosting switch, which the parent places at
        ' globalNextSyntaxPosition_ + 1. With a base of 5: name 5, /sitecosting 6, action 7, /verbose
        ' 8, /? 9.
        localSyntaxPos += 2
        With myCommandItemStr

            .index = nIndex
            .DisplayName = "Action"
            ' Action is marked as required and sets no Switch of its own; the three combo entries
            ' below carry the switch text.
            .IsRequired = True
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.TextAndComboBox

            ' The count of 3 matches the ReDim upper bound of 2, which gives slots 0, 1 and 2 for
            ' the three choices.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)

            .ComboBoxItems.Item(0).DisplayName = "Display"
            .ComboBoxItems.Item(0).Switch = "/display"

            .ComboBoxItems.Item(1).DisplayName = "Enable"
            .ComboBoxItems.Item(1).Switch = "/enable"

            .ComboBoxItems.Item(2).DisplayName = "Disable"
            .ComboBoxItems.Item(2).Switch = "/disable"

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex)
            myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex) = myCommandItemStr

        End With

        ' add the verbose switch
        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        localSyntaxPos += 1
        With myCommandItemStr
            .index = nIndex
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex)
            myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex) = myCommandItemStr
        End With


        ' ==============================================================
        ' quick check help section
        ' ==============================================================

        Dim myCommandItemHelpStr As New MyCommandItem

        nIndex += 1
        ' The help entry is built last, so it follows every option in the syntax order, and it
        ' starts from a plain New item instead of InitializeMyCommandItem.
        localSyntaxPos += 1
        With myCommandItemHelpStr
            .index = nIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex)
            myDfsUtilAdvSiteCostingItmsColStr.Item(nIndex) = myCommandItemHelpStr
        End With

        ' Four entries end with nIndex at 3, so Count is 4.
        myDfsUtilAdvSiteCostingItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvSiteCostingItmsColStr

    End Function
End Module
