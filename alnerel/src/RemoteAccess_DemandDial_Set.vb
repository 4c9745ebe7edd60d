' Builds the choices under demand dial set: five setting groups plus a help entry. Each setting
' group gets its subtree from its own initializer module. It uses the same numbering as its parent
' level. One increment of globalNextSyntaxPosition_ claims this level's position, and the counter
' is reset to that value before each sibling. As a result, all five subtrees number their items
' from the same start. The item array grows one slot per entry, and Count is fixed only at the
' end.
Option Strict On
Module RemoteAccess_DemandDial_Set
    Public Function InitializeNetshRemoteAccessDemandDialSetData() As MyCommandItemCollection
        Dim retVal As New MyCommandItemCollection()
        retVal.ExtractDataOfSelectedItemOnly = True
        retVal.CurrentlySelectedItemIndex = -1

        ' The -1 start makes the first increment land on index 0.
        Dim currentIndex As Integer = -1

        ' Example: entering with the counter at 5 gives this level position 6. Each subtree then
        ' claims 7 through its own increment, because the counter is put back to 6 before every
        ' call.
        globalNextSyntaxPosition_ += 1
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_


        currentIndex += 1
        ' Each previous subtree initializer has moved the shared counter forward, so this reset is
        ' what keeps siblings at one depth.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ' Earlier entries survive because of Preserve; a plain ReDim would blank them.
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Callback device"
        retVal.Item(currentIndex).FullName = "Callback Number of Callback Device"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "callbackdevice"
        retVal.Item(currentIndex).Index = currentIndex
        ' The subtree initializer runs while building the entry, so its own position numbers are
        ' taken at this point in the order.
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set_CallBackDevice.InitializeNetshRemoteAccessDemandDialSetCallBackDeviceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Credentials"
        retVal.Item(currentIndex).FullName = "Dial Out Credentials for a Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "credentials"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set_Credentials.InitializeNetshRemoteAccessDemandDialSetCredentialsData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Interface"
        retVal.Item(currentIndex).FullName = "Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "interface"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set_Interface.InitializeNetshRemoteAccessDemandDialSetInterfaceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "PPP options"
        retVal.Item(currentIndex).FullName = "PPP Options for Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "ppp"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set_PPPOptions.InitializeNetshRemoteAccessDemandDialSetPPPOptionsData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Security options"
        retVal.Item(currentIndex).FullName = "Security Options for Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "security"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Set_SecurityOptions.InitializeNetshRemoteAccessDemandDialSetSecurityOptionsData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Help"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "?"
        retVal.Item(currentIndex).Index = currentIndex
        ' Help is the last entry and has no subtree; it is flagged to run on double click.
        retVal.Item(currentIndex).ExecuteOnDBLClick = True

        ' Six entries end at index 5, giving Count 6.
        retVal.Count = currentIndex + 1
        Return retVal
    End Function
End Module
