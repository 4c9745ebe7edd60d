''' <summary>
''' Builds the parameter list for showing wired profiles: an interface entry taken from the shared
''' interface-name builder, followed by a help entry, with the list marked as the end of its branch.
''' </summary>
Friend Module LAN_Show_Profiles

    Public Function InitializeNetshLANShowProfilesData() As MyCommandItemCollection

        Dim myItem As New MyCommandItemCollection

        myItem.ExtractDataOfSelectedItemOnly = False
        myItem.IsEndOfBranch = True
        myItem.CurrentlySelectedItemIndex = -1

        Dim newNetshCmd As New MyCommandItem



        Dim myCounter As Integer = -1
        ' Incremented before each entry, so interface is at 6 and help at 7.
        Dim syntaxPosition As Integer = 5

        myCounter += 1
        syntaxPosition += 1
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData

        myItem.Item(myCounter).Index = myCounter
        myItem.Item(myCounter).SyntaxPosition = syntaxPosition
        ' IsRequired is set False after the shared item is stored, so whatever value the shared
        ' builder gave it does not apply to this entry.
        myItem.Item(myCounter).IsRequired = False
        myItem.Item(myCounter).Switch = "interface="


        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd follows ============================
        Dim HelpItem As New MyCommandItem
        ' Built from a bare New MyCommandItem rather than InitializeMyCommandItem, and placed in
        ' the last slot.
        newNetshCmd = HelpItem
        myCounter += 1
        syntaxPosition += 1

        newNetshCmd.Index = myCounter
        newNetshCmd.DisplayName = "Help"

        newNetshCmd.Switch = "?"
        newNetshCmd.ExecuteOnDBLClick = True
        newNetshCmd.PermanentBgColor = globalHelpItemBackgroundColoR_
        newNetshCmd.IsHelpItem = True
        newNetshCmd.SyntaxPosition = syntaxPosition
        ReDim Preserve myItem.Item(myCounter)
        myItem.Item(myCounter) = newNetshCmd
        ' ================================== "Help" Item =================================
        ' =============================== newNetshCmd precedes ============================

        myItem.Count = myCounter + 1

        Return myItem
    End Function

End Module
