''' <summary>
''' Builds the "show" level under the demand-dial menu, with call back device, interface, PPP,
''' security and help entries; the first four each carry a sub-collection. Like the other menu
''' levels, it shares one syntax position across the level and resets the shared counter before each
''' child call. The interface, PPP and security entries each get a separate call to
''' InitializeNetshRoutingDemandDialShowInterfaceData, so all three present the same interface-name
''' and help parameters.
''' </summary>
Module Routing_DemandDial_Show

    Function InitializeNetshRoutingDemandDialShowData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = True
        coll.CurrentlySelectedItemIndex = -1
        Dim count As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim tmpPos As Integer = globalNextSyntaxPosition_

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "call back device"
        coll.Item(count).FullName = "Call back device"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "callbackdevice"
        coll.Item(count).Index = count
        ' Call back device both runs on double-click and has a sub-collection holding a name
        ' parameter.
        coll.Item(count).ExecuteOnDBLClick = True
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialShowCallBackDeviceData()

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "interface"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "interface"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialShowInterfaceData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "PPP"

        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "ppp"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialShowInterfaceData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "security"

        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "security"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialShowInterfaceData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Help"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "?"
        coll.Item(count).Index = count
        coll.Item(count).ExecuteOnDBLClick = True

        ' ReDim Preserve grew the array by one slot per entry, so its upper bound is 4 and Count
        ' is 5.
        coll.Count = count + 1
        Return coll
    End Function


End Module
