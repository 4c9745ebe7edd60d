''' <summary>
''' Builds the "set" level under the demand-dial menu, with credentials, interface, PPP, security
''' and help entries; the first four each own a sub-collection from their own initializer. It
''' follows the same numbering scheme as its parent: one syntax position is shared by the whole
''' level, and the shared counter is reset before every child call. As a result the credentials,
''' interface, PPP and security subtrees all number from tmpPos + 1.
''' </summary>
Module Routing_DemandDial_Set

    Function InitializeNetshRoutingDemandDialSetData() As MyCommandItemCollection
        Dim coll As MyCommandItemCollection
        coll.ExtractDataOfSelectedItemOnly = True
        coll.CurrentlySelectedItemIndex = -1
        Dim count As Integer = -1
        ' Incrementing here gives this level a position one past the parent's, so with the parent
        ' at 4, every entry below gets 5.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim tmpPos As Integer = globalNextSyntaxPosition_

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "credentials"
        coll.Item(count).FullName = "Dial out credentials"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "credentials"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialSetCredentialsData()

        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "interface"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "interface"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialSetInterfaceData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "PPP"

        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "ppp"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialSetPPPData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "security"

        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "security"
        coll.Item(count).Index = count
        coll.Item(count).SubCommandsCollection = InitializeNetshRoutingDemandDialSetSecurityData()


        count = count + 1
        globalNextSyntaxPosition_ = tmpPos
        ReDim Preserve coll.Item(count)
        coll.Item(count).DisplayName = "Help"
        coll.Item(count).SyntaxPosition = tmpPos
        coll.Item(count).Switch = "?"
        coll.Item(count).Index = count
        ' Help has no sub-collection and is marked to run on double-click; the five entries leave
        ' count at 4, so Count ends at 5.
        coll.Item(count).ExecuteOnDBLClick = True

        coll.Count = count + 1
        Return coll
    End Function


End Module
