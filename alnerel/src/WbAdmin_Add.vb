''' <summary>
''' Builds the top branch of a command tree for the /add-device, /add-image and /add-imagegroup
''' switches. It fills the function's implicit return variable in place and gives each of its three
''' items a sub-collection built by another initializer. It shares the global counter
''' globalNextSyntaxPosition_ with those initializers. It reserves a base position, stamps that base
''' on every item, and rewinds the counter to it before each child builder runs, so sibling branches
''' number their positions from the same start.
''' </summary>
Module WbAdmin_Add

    Public Function InitializeWdsUtilAddData() As MyCommandItemCollection
        With InitializeWdsUtilAddData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim index As Integer = -1

            ' Advancing by 3 reserves the base. With the counter at 10 on entry, all three items
            ' get SyntaxPosition 13, and each child builder starts from 13.
            globalNextSyntaxPosition_ += 3
            Dim preCurrentGlobalSyntaxPosition As Integer = globalNextSyntaxPosition_
            Dim postCurrentGlobalSyntaxPosition As Integer = preCurrentGlobalSyntaxPosition

            index += 1
            postCurrentGlobalSyntaxPosition += 1
            globalNextSyntaxPosition_ = preCurrentGlobalSyntaxPosition
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Device"
            .Item(index).FullName = "Add a prestaged device "
            .Item(index).SyntaxPosition = preCurrentGlobalSyntaxPosition
            .Item(index).Switch = "/add-device"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = InitializeWdsUtilAddDeviceData()


            index += 1
            postCurrentGlobalSyntaxPosition += 1
            globalNextSyntaxPosition_ = preCurrentGlobalSyntaxPosition
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Image"
            .Item(index).FullName = "Add boot or installation images"
            .Item(index).SyntaxPosition = preCurrentGlobalSyntaxPosition
            .Item(index).Switch = "/add-image"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = InitializeWdsUtilAddImageData()

            index += 1
            postCurrentGlobalSyntaxPosition += 1
            globalNextSyntaxPosition_ = preCurrentGlobalSyntaxPosition
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Image group"
            .Item(index).FullName = "Add an image group"
            .Item(index).SyntaxPosition = preCurrentGlobalSyntaxPosition
            .Item(index).Switch = "/add-imagegroup"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = InitializeWdsUtilAddImageGroupData()

            ' Count is set once, after the last ReDim Preserve, so it equals the last index plus
            ' one (3 here).
            .Count = index + 1
        End With
    End Function

End Module
