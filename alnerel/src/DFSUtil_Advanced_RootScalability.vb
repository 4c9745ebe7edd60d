' Builds the leaf option list shown under the /rootscalability entry of the advanced command list:
' a namespace name item, an Action picker offering three switches, a Verbose check box and a help
' entry, in that order. Each entry is appended by growing the Item array one slot at a time and
' writing the new last slot. Each SyntaxPosition is counted up from the shared
' globalNextSyntaxPosition_, so the parent must have set that value before calling. The builder
' reads the global but never changes it, and only the local counter advances.
Imports alnerel.Functions
Module DFSUtil_Advanced_RootScalability
    Public Function InitializeDFSUtilAdvancedRootScalabilityData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvRootScalabilityItmsColStr As New MyCommandItemCollection
        ' Unlike the parent list, which sets ExtractDataOfSelectedItemOnly to True, this leaf list
        ' turns it off and marks itself as the end of a branch; an index of -1 leaves no entry
        ' selected at the start.
        myDfsUtilAdvRootScalabilityItmsColStr.ExtractDataOfSelectedItemOnly = False
        myDfsUtilAdvRootScalabilityItmsColStr.IsEndOfBranch = True
        myDfsUtilAdvRootScalabilityItmsColStr.CurrentlySelectedItemIndex = -1

        Dim myCommandItemStr As New MyCommandItem
        Dim nIndex As Integer = -1

        ' DFSUtil_Advanced raises globalNextSyntaxPosition_ before calling this builder, so this base
        ' is already one level deeper than the parent list.
        Dim localSyntaxPos As Integer = globalNextSyntaxPosition_

        ' the dfs namespace server shared switch
        nIndex += 1
        ReDim Preserve myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex)
        ' The shared builder supplies the whole item, and only its index and position are
        ' overwritten afterwards so it fits this list.
        myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex) = _
         InitializeDFSUtilDFSNameSharedSwitchData()
        myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex).index = nIndex
        myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex).SyntaxPosition = localSyntaxPos

        ' now we add the Action to perform item
        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        ' The +2 skips one slot, which the parent gives to /rootscalability at
        ' globalNextSyntaxPosition_ + 1. With a base of 3: name 3, /rootscalability 4, action 5,
        ' /verbose 6, /? 7.
        localSyntaxPos += 2
        With myCommandItemStr

            .index = nIndex
            .DisplayName = "Action"
            .IsRequired = True
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.TextAndComboBox

            ' Count is set to 3, and ReDim with an upper bound of 2 creates the matching three
            ' slots, 0 through 2; without Preserve, any earlier combo contents would be discarded.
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

            ' The array grows by one before the finished item goes into the new last slot; nIndex
            ' is 1 here, so the array becomes two entries long.
            ReDim Preserve myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex)
            myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex) = myCommandItemStr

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

            ReDim Preserve myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex)
            myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex) = myCommandItemStr
        End With


        ' ==============================================================
        ' quick check help section
        ' ==============================================================

        Dim myCommandItemHelpStr As New MyCommandItem

        ' The help entry starts from a plain New item rather than from InitializeMyCommandItem, so
        ' it does not receive whatever defaults that function applies.
        nIndex += 1
        localSyntaxPos += 1
        With myCommandItemHelpStr
            .index = nIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex)
            myDfsUtilAdvRootScalabilityItmsColStr.Item(nIndex) = myCommandItemHelpStr
        End With

        ' Count is one more than the last index: four entries leave nIndex at 3, so Count is 4.
        myDfsUtilAdvRootScalabilityItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvRootScalabilityItmsColStr

    End Function
End Module
