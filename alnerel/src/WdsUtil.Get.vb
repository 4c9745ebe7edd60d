''' <summary>
''' Builds the selector for the get commands: fifteen alternatives from /get-alldevices to
''' /get-transportserver, each holding the collection built by its own child initializer as its
''' SubCommandsCollection. Every alternative shares one SyntaxPosition value, taken after the global
''' GlobalNextSyntaxPosition_ is raised by three. Before each child call, the global is set back to
''' that value, so every child initializer numbers its items from the same base instead of from the
''' previous child's leftover. The collection sets ExtractDataOfSelectedItemOnly to True, while the
''' leaf builders set it False.
''' </summary>
Module WdsUtil_Get

    ''' <summary>
    ''' Worked trace: with GlobalNextSyntaxPosition_ at 2 on entry it becomes 5 and SyntaxPos is 5;
    ''' each item gets position 5, and each child sees the global at 5, so
    ''' InitializeWdsUtilGetAllImagesData raises it to 6 and numbers its own items from there. The
    ''' function returns with Count at 15, and the global is left one above SyntaxPos by the
    ''' transport server builder.
    ''' </summary>
    Public Function InitializeWdsUtilGetData() As MyCommandItemCollection
        Dim CData As New MyCommandItemCollection
        With CData
            ' The leaf builders set this False; the existing note beside it flags the difference.
            ' IsEndOfBranch is not set here, so this collection keeps whatever default the type
            ' gives it.
            .ExtractDataOfSelectedItemOnly = True
            ' TRUEE!!!!!!!!!!
            .CurrentlySelectedItemIndex = -1

            'initialize index!
            Dim i As Integer = -1
            ' Raised by three here rather than by one as in the leaf builders, and SyntaxPos keeps
            ' the raised value without any later local increments.
            GlobalNextSyntaxPosition_ += 3
            Dim SyntaxPos As Integer = GlobalNextSyntaxPosition_

            'all devices
            i += 1
            ' This reset must come before the child call below: the child builders here each add
            ' one to the global, so without the resets each later sibling would start one step
            ' higher than the one before it.
            GlobalNextSyntaxPosition_ = SyntaxPos
            ' ReDim Preserve adds one slot and keeps the earlier items; the fields are then set
            ' directly on the new array element, not through a separate item variable as in the
            ' leaf builders.
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "all devices"
            .Item(i).Description = "Display information about all prestaged devices"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-alldevices"
            .Item(i).Index = i
            ' ExecuteOnDBLClick is set on only four of the fifteen items: all devices, all image
            ' groups, all multicast transmissions and all namespaces.
            .Item(i).ExecuteOnDBLClick = True
            ' Written without parentheses, but in VB this still calls the function, so its
            ' collection is built now, right after the reset above.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllDevicesData
            'this goes to the next command level..


            'all image groups(/get-allimagegroups)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "All image groups"
            .Item(i).Description = "Display information about all image groups"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-allimagegroups"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' Each child is built at the moment its item is filled in, so the child calls run in
            ' the same order as the items.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllImageGroupsData()

            'all images    (/get-allimages  ) 
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "All images"
            .Item(i).Description = "Display information about all images"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-allimages"
            .Item(i).Index = i
            ' This child builds the get-allimages list with a required /show: combo box and a
            ' /detailed check box.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllImagesData()

            'all multicast transmissions (/get-allmulticasttransmissions)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "All mltcst transm"
            .Item(i).Description = "Display the attributes of all multicast transmissions"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-allmulticasttransmissions"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllMulticastTransData()

            'all namespaces    /get-allnamespaces
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "All namespaces"
            .Item(i).Description = "Display the attributes of all namespaces"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-allnamespaces"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllNamespacesData()

            'all servers       /get-allservers
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "All servers"
            .Item(i).Description = "Display information about all Windows Deployment Services servers"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-allservers"
            .Item(i).Index = i
            ' Like most items from here on, this one leaves ExecuteOnDBLClick unset.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAllServersData()

            'Auto-Add devices            /get-autoadddevices
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "AA devices"
            .Item(i).Description = "Display the Auto-Add devices that are currently running on a specified server"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-autoadddevices"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetAutoAddDevicesData()

            ' Device  (/get-device)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Device"
            .Item(i).Description = "Display the attributes of an existing device"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-device"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetDeviceData()


            'Image   (/get-image)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Image"
            .Item(i).Description = "Display the attributes of an existing image"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-image"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetImageData()


            'Image file   (/get-imagefile)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Image file"
            .Item(i).Description = "Display information about images in a specified .wim file"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-imagefile"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetImageFileData()

            'Image group   (/get-imagegroup)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Image group"
            .Item(i).Description = "Display information about a specified image group"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-imagegroup"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetImageGroupData()

            'Multicast transmission   (/get-multicasttransmission)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Multicast trans"
            .Item(i).Description = "Display the attributes of a specified multicast transmission"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-multicasttransmission"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetMulticastTransmissionData()

            'Namespace   (/get-namespace)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Namespace"
            .Item(i).Description = "Display the attributes of a specified namespace"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-namespace"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetNamespaceData()

            'Server    (/get-server)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Server"
            .Item(i).Description = "Display information about a specified Windows Deployment Services server "
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-server"
            .Item(i).Index = i
            ' This child builds the get-server list; as in the other branches, it advances the
            ' global from this reset value by one.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetServerData()

            'Transport server   (/get-transportserver)
            i += 1
            GlobalNextSyntaxPosition_ = SyntaxPos
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Transport server"
            .Item(i).Description = "Display information about a specified Transport Server"
            .Item(i).SyntaxPosition = SyntaxPos
            .Item(i).Switch = "/get-transportserver"
            .Item(i).Index = i
            ' After this last child call the global is not reset again, so it stays where the
            ' transport server builder left it, one above SyntaxPos.
            .Item(i).SubCommandsCollection = InitializeWdsUtilGetTransportServerData()

            ' i is 14 after the fifteenth item, so Count becomes 15 and matches the array length.
            .Count = i + 1
        End With

        Return CData
    End Function

End Module
