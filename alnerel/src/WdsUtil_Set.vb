''' <summary>
''' Builds the menu level for the /set verbs: five items, each pairing a switch with a
''' sub-collection produced by its own initializer. The shared counter globalNextSyntaxPosition_ is
''' advanced by 3 once and copied to a local. Before every child initializer runs, the counter is
''' reset to that copy, because each child advances the counter itself. As a result, all five verbs
''' get the same SyntaxPosition and every child numbers from the same base. The item array grows one
''' slot per verb, and Count is set from the last index at the end.
''' </summary>
Module WdsUtil_Set
    Function InitializeWdsUtilSetData() As MyCommandItemCollection
        InitializeWdsUtilSetData.ExtractDataOfSelectedItemOnly = True
        ' Starts with no item selected; -1 lies outside the 0-based item range.
        InitializeWdsUtilSetData.CurrentlySelectedItemIndex = -1


        Dim node_index As Integer = -1
        ' Example: if the shared counter is 0 on entry it becomes 3 here, so every verb below gets
        ' SyntaxPosition 3.
        globalNextSyntaxPosition_ += 3
        With InitializeWdsUtilSetData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_

            ' add item - /set-device
            node_index += 1
            ' Undoes what the previous sibling's child initializer added to the shared counter;
            ' without this each later verb subtree would start further along. For the first item
            ' the reset changes nothing.
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ' ReDim Preserve keeps the items already added and appends one slot at node_index;
            ' fields not assigned below keep their default values.
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Device"
            .Item(node_index).FullName = "Change the attributes of an existing device "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/set-device"
            .Item(node_index).Index = node_index
            ' The child call advances the shared counter by one; the reset before the next verb
            ' removes that again.
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilSetDeviceData()

            ' add item - /set-image
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Image"
            .Item(node_index).FullName = "Change the attributes of an existing image"
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/set-image"
            .Item(node_index).Index = node_index
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilSetImageData()

            ' add item - /set-imagegroup
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Image group"
            .Item(node_index).FullName = "Change the attributes of an existing image group"
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/set-imagegroup"
            .Item(node_index).Index = node_index
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilSetImageGroupData()

            ' add item - /set-server
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "server"
            .Item(node_index).FullName = "Configure the settings for a Windows Deployment Services server"
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/set-server"
            .Item(node_index).Index = node_index
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilSetServerData()


            ' add item - /set-transportserver
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Transport server"
            .Item(node_index).FullName = "Configure the settings for a Transport Server"
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/set-transportserver"
            .Item(node_index).Index = node_index
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilSetTransportServerData()

            ' node_index is the last filled index (4 after five verbs), so Count is 5 and matches
            ' the array length.
            .Count = node_index + 1

        End With

    End Function
End Module
