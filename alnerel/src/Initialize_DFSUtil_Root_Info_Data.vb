''' <summary>
''' Builds the option list for the info command: the required namespace path item from the shared
''' builder, a verbose checkbox and help. The three items take positions base+1 to base+3 from a
''' local copy of globalNextSyntaxPosition_, so a base of 2 gives 3, 4 and 5. Items are appended
''' with ReDim Preserve, and the list is marked as a branch end with CurrentlySelectedItemIndex at
''' -1.
''' </summary>
Module Initialize_DFSUtil_Root_Info_Data


    Function InitializeDFSUtilRootInfoData() As MyCommandItemCollection


        InitializeDFSUtilRootInfoData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootInfoData.IsEndOfBranch = True
        InitializeDFSUtilRootInfoData.CurrentlySelectedItemIndex = -1

        Dim k As MyCommandItem
        k = New MyCommandItem

        ' Starting at -1 makes the first increment land on slot 0.
        Dim SubCommandsIndex As Integer = -1
        ' Local copy of the base, so globalNextSyntaxPosition_ itself is not changed here.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1

        ReDim Preserve InitializeDFSUtilRootInfoData.Item(SubCommandsIndex)
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex) = InitializeDFSUtilNamespaceUNCSharedSwitchData()
        ' Index, SyntaxPosition and IsRequired are set after the shared item is stored, so they
        ' override the shared builder's values for this slot.
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex).Index = SubCommandsIndex
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex).SyntaxPosition = SubCommandsSyntaxPosition
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex).IsRequired = True

        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        k.DisplayName = "Verbose"
        ' Verbose is the only option switch here, and it sits between the path and help in
        ' position order.
        k.Switch = "verbose"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootInfoData.Item(SubCommandsIndex)
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        h = New MyCommandItem

        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        h.Index = SubCommandsIndex
        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = SubCommandsSyntaxPosition

        ReDim Preserve InitializeDFSUtilRootInfoData.Item(SubCommandsIndex)
        InitializeDFSUtilRootInfoData.Item(SubCommandsIndex) = h

        ' Three items fill indexes 0 to 2, so Count is 3.
        InitializeDFSUtilRootInfoData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootInfoData

    End Function

End Module
