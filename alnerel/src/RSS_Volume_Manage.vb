' Builds the option list for the volume manage command: the shared volume-name item and three text
' items ("/dfs:", "/size:", "/access:"). It then adds mutually exclusive "/include:" and
' "/exclude:" text items with a folder browse dialog, a "/recursive" check box whose dependency
' policy names both of those, and help last. None of the items built here sets IsRequired. Each
' item is appended with ReDim Preserve, Index following the slot and SyntaxPosition starting at 4,
' so help sits at slot 7, position 11, and Count is 8.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Module RSS_Volume_Manage
    Public Function InitializeRSSVolumeManageData() As MyCommandItemCollection
        Dim C_ As New MyCommandItemCollection
        C_.ExtractDataOfSelectedItemOnly = False
        C_.IsEndOfBranch = True
        C_.CurrentlySelectedItemIndex = -1
        Dim I_ As Integer = -1
        Dim sp_ As Integer = 3
        I_ += 1
        sp_ += 1
        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData()
        C_.Item(I_).Index = I_
        ' From here on, position equals slot plus 4 for every item in this list.
        C_.Item(I_).SyntaxPosition = sp_


        Dim tempC_MyCommandItem As MyCommandItem = Functions.InitializeMyCommandItem

        ' IsRequired is not set on this text item or on the other text items in this list, unlike
        ' the copy-set and rule items of other commands.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Desired Free Space"
        tempC_MyCommandItem.Switch = "/dfs:"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Minimal Size For Files To Be Managed (KB)"
        tempC_MyCommandItem.Switch = "/size:"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Manage Only Files Not Accessed In Days"
        tempC_MyCommandItem.Switch = "/access:"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Inclusion Rule"
        ' Include and exclude each list the other's switch in ExclusiveList. If either switch
        ' string changes, the other item's list and the policy on "/recursive" below must change
        ' with it.
        tempC_MyCommandItem.ExclusiveList = "/exclude:-"
        tempC_MyCommandItem.Switch = "/include:"
        ' Only the include and exclude items set a browse dialog in this list, and both use the
        ' folder type.
        tempC_MyCommandItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen_Folder
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        ' Built from a freshly initialized item like the others, so the inclusion item's
        ' ExclusiveList and browse setting stay only on slot 4.
        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Exclusion Rule"
        tempC_MyCommandItem.ExclusiveList = "/include:-"
        tempC_MyCommandItem.Switch = "/exclude:"
        tempC_MyCommandItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen_Folder
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempC_MyCommandItem.ConcatenateTextValueToPrevText = True
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block


        tempC_MyCommandItem = Functions.InitializeMyCommandItem

        I_ += 1
        sp_ += 1
        tempC_MyCommandItem.Index = I_
        tempC_MyCommandItem.DisplayName = "Apply Rule To All Folders Under Given Path"
        ' Two comma-separated entries, one per rule switch, each written as that item's Switch
        ' text including its colon.
        tempC_MyCommandItem.DependencyPolicies = "/exclude:^14~24,/include:^14~24"
        tempC_MyCommandItem.Switch = "/recursive"
        tempC_MyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        tempC_MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempC_MyCommandItem.SyntaxPosition = sp_

        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC_MyCommandItem

        'Register any new command above this block

        Dim tempC As New MyCommandItem
        I_ += 1
        sp_ += 1
        tempC.Index = I_
        tempC.DisplayName = "Help"
        tempC.Switch = "/?"
        tempC.ExecuteOnDBLClick = True
        tempC.PermanentBgColor = globalHelpItemBackgroundColoR_
        tempC.IsHelpItem = True
        tempC.SyntaxPosition = sp_
        ReDim Preserve C_.Item(I_)
        C_.Item(I_) = tempC
        ' I_ ends at 7 for help, so Count is 8.
        C_.Count = I_ + 1

        Return C_
    End Function

End Module
