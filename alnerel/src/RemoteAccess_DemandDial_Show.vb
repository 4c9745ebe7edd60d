' Builds the choices under demand dial show: callback device, interface, PPP options, security
' options and help. The entries that lead deeper get their subtree from a leaf initializer.
' Numbering follows the sibling scheme used by the set and top levels. The shared
' globalNextSyntaxPosition_ is bumped once for this level and rewound before each entry, so each
' subtree starts from the same base.
Option Strict On
Module RemoteAccess_DemandDial_Show
    Public Function InitializeNetshRemoteAccessDemandDialShowData() As MyCommandItemCollection
        Dim retVal As New MyCommandItemCollection()
        retVal.ExtractDataOfSelectedItemOnly = True
        retVal.CurrentlySelectedItemIndex = -1

        ' Begins at -1 so the first block fills slot 0.
        Dim currentIndex As Integer = -1

        ' Example: a counter of 6 on entry becomes 7, and all five entries here carry
        ' SyntaxPosition 7.
        globalNextSyntaxPosition_ += 1
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_


        currentIndex += 1
        ' The reset undoes the advance made by the previous entry's subtree initializer.
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Callback device"
        retVal.Item(currentIndex).FullName = "Callback Number of Callback Device"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "callbackdevice"
        retVal.Item(currentIndex).Index = currentIndex
        ' Callback device is the only entry here that has both a subtree and the double-click
        ' flag.
        retVal.Item(currentIndex).ExecuteOnDBLClick = True
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Show_CallBackDevice.InitializeNetshRemoteAccessDemandDialShowCallBackDeviceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Interface"
        retVal.Item(currentIndex).FullName = "Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "interface"
        retVal.Item(currentIndex).Index = currentIndex
        ' The interface subtree is a leaf that asks for a required interface name.
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Show_Interface.InitializeNetshRemoteAccessDemandDialShowInterfaceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "PPP options"
        retVal.Item(currentIndex).FullName = "PPP Options for Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "ppp"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Show_Interface.InitializeNetshRemoteAccessDemandDialShowInterfaceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Security options"
        retVal.Item(currentIndex).FullName = "Security Options for Demand Dial Interface"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "security"
        retVal.Item(currentIndex).Index = currentIndex
        retVal.Item(currentIndex).SubCommandsCollection = RemoteAccess_DemandDial_Show_Interface.InitializeNetshRemoteAccessDemandDialShowInterfaceData()

        currentIndex += 1
        globalNextSyntaxPosition_ = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex).DisplayName = "Help"
        retVal.Item(currentIndex).SyntaxPosition = currentSyntaxPosition
        retVal.Item(currentIndex).Switch = "?"
        retVal.Item(currentIndex).Index = currentIndex
        ' Help has neither a subtree nor a FullName.
        retVal.Item(currentIndex).ExecuteOnDBLClick = True

        ' The last index is 4, so Count becomes 5.
        retVal.Count = currentIndex + 1
        Return retVal
    End Function
End Module
