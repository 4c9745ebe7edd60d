' Builds the security descriptor menu: eight entries, one for each action plus Help, all at a
' single syntax position one past the caller's. Each action entry carries the sub-form that action
' needs, built by a separate builder, and Reset reuses the TTL display form. The menu raises the
' shared globalNextSyntaxPosition_ on entry and calls every sub-form builder while it is raised.
' It lowers the value once the last builder has run, so the global is the same on return as on
' entry.
Option Explicit On

Module Initialize_DFSUtil_Property_Security_Descriptor_Data
    Public Function InitializeDFSUtilPropertySecurityDescriptorData() As MyCommandItemCollection
        ' True on this menu and False on the leaf forms it calls; -1 lies outside the 0-based
        ' indices, so nothing starts selected.
        InitializeDFSUtilPropertySecurityDescriptorData.ExtractDataOfSelectedItemOnly = True
        InitializeDFSUtilPropertySecurityDescriptorData.CurrentlySelectedItemIndex = -1

        Dim myIndex As Integer = -1
        ' Every entry reads this raised value, so all of them share one position and differ only
        ' by switch.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        myIndex = myIndex + 1
        ' Each ReDim Preserve adds one slot and keeps the entries before it; fields are then set
        ' directly on that slot.
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Display"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Display the security descriptor for a DFS folder (link)"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        ' Display has an empty switch and is the only action without a keyword; Grant, Deny,
        ' Revoke, Set, Reset and Control use their lowercase names as switches.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = ""
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        ' Each sub-form is built here, while globalNextSyntaxPosition_ is raised. Entering with 2, the
        ' actions get 3 and Grant's fields get 4 to 10. Building the sub-forms after the decrement
        ' would give their first field the same position as the action keyword.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorDisplayData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Grant"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Grant permissions for a user or group"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "grant"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorGrantData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Deny"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Deny permissions for a user or group"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "deny"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        ' The Deny builder works on a local copy and leaves the global alone, so the value is
        ' still raised after it returns; with the global at 3, Deny's six items take positions 4
        ' to 9.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorDenyData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Revoke"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Revoke permissions for the a user or group"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "revoke"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorRevokeData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Set"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Set security information using SDDL input"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "set"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorSetData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Reset"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Remove the security descriptor associated with a folder"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "reset"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        ' Reset takes only the folder path, the inputs of the TTL display builder.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertyTTLDisplayData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Control"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Description = "Set the security control information on a folder"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "control"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        ' The Control form holds a required path and two mutually exclusive check boxes, numbered
        ' after the raised global.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SubCommandsCollection = InitializeDFSUtilPropertySecurityDescriptorControlData()

        myIndex = myIndex + 1
        ReDim Preserve InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex)
        ' Help has no description and no sub-form, and is run on double-click with the /? switch;
        ' it comes before the decrement and reads the raised value like the other entries.
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).DisplayName = "Help"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Switch = "/?"
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).ExecuteOnDBLClick = True
        InitializeDFSUtilPropertySecurityDescriptorData.Item(myIndex).Index = myIndex
        ' Lowering the value here, after the last sub-form builder, restores the caller's value;
        ' if it stayed raised, every later sibling in the caller and its sub-forms would shift by
        ' one position.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 1

        ' Eight entries with a last index of 7 give a Count of 8.
        InitializeDFSUtilPropertySecurityDescriptorData.Count = myIndex + 1
    End Function
End Module
