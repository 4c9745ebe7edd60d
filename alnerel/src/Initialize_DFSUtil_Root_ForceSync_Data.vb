''' <summary>
''' Builds a two-entry list for the force sync command: a required, quoted text box for the
''' namespace path and a help entry. Unlike AddStd, Export and Info, it builds the path item itself
''' with InitializeMyCommandItem instead of taking it from the shared UNC builder. The two entries
''' take positions base+1 and base+2 from a local copy of globalNextSyntaxPosition_, and the list is
''' marked as a branch end.
''' </summary>
Module Initialize_DFSUtil_Root_ForceSync_Data


    Function InitializeDFSUtilRootForceSyncData() As MyCommandItemCollection


        InitializeDFSUtilRootForceSyncData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootForceSyncData.IsEndOfBranch = True
        InitializeDFSUtilRootForceSyncData.CurrentlySelectedItemIndex = -1


        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        k = InitializeMyCommandItem()
        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        ' The display name is a path pattern rather than a label. No Switch is set, so this entry
        ' has no switch text of its own.
        k.DisplayName = "\\RootServer\Namespace"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.IsRequired = True
        k.AutoQuote = True
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootForceSyncData.Item(SubCommandsIndex)
        InitializeDFSUtilRootForceSyncData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        h = New MyCommandItem

        ' Help still gets the next index and position, so with a base of 2 it sits at index 1,
        ' position 4.
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        h.Index = SubCommandsIndex
        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = SubCommandsSyntaxPosition


        ReDim Preserve InitializeDFSUtilRootForceSyncData.Item(SubCommandsIndex)
        InitializeDFSUtilRootForceSyncData.Item(SubCommandsIndex) = h

        ' Two entries were written at indexes 0 and 1, so Count is 2.
        InitializeDFSUtilRootForceSyncData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootForceSyncData

    End Function

End Module
