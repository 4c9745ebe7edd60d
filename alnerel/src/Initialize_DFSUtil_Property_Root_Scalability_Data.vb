' Builds the Root Scalability menu: View State, Enable, Disable and Help, each offering its own
' sub-form. It raises the shared globalNextSyntaxPosition_ by one on entry, so every entry of this
' menu gets the same position, one past the caller's. Each sub-form builder is called while the
' value is raised, so their fields are numbered after it. Lowering it at the end gives the caller
' back its own value for the next sibling.
Option Explicit On

Module Initialize_DFSUtil_Property_Root_Scalability_Data
    Public Function InitializeDFSUtilPropertyRootScalabilityData() As MyCommandItemCollection
        ' Menu builders set this True and leaf forms set it False; -1 lies outside the 0-based
        ' item indices, so no item starts selected.
        InitializeDFSUtilPropertyRootScalabilityData.ExtractDataOfSelectedItemOnly = True
        InitializeDFSUtilPropertyRootScalabilityData.CurrentlySelectedItemIndex = -1

        Dim myIndex As Integer = -1
        ' Entering with 1, the four entries get position 2 and the sub-forms' fields start at 3.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1

        myIndex = myIndex + 1
        ' ReDim Preserve adds one slot and keeps the earlier entries; fields are then set directly
        ' on that slot, so any not assigned keep their defaults.
        ReDim Preserve InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex)
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).DisplayName = "View State"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Description = "Display whether Root Scalability is enabled"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        ' View State has an empty switch, while Enable and Disable use their keyword as the
        ' switch.
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Switch = ""
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingViewData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex)
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).DisplayName = "Enable"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Description = "Enable Root Scalability on a namespace"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Switch = "enable"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingEnableData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex)
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).DisplayName = "Disable"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Description = "Disable Root Scalability on a namespace"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Switch = "disable"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySiteCostingDisableData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex)
        ' Help has no description and no sub-form, and is run on double-click with the /? switch.
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).DisplayName = "Help"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Switch = "/?"
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).ExecuteOnDBLClick = True
        InitializeDFSUtilPropertyRootScalabilityData.Item(myIndex).Index = myIndex
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        ' Four entries with a last index of 3 give a Count of 4.
        InitializeDFSUtilPropertyRootScalabilityData.Count = myIndex + 1
    End Function
End Module
