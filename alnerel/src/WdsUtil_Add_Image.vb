''' <summary>
''' Builds the level under the image switch: a boot image item and an install image item, each
''' holding a leaf collection from its own initializer. Neither item sets a switch of its own; the
''' switches come from the leaf items. Like the top level, it takes one step on
''' globalNextSyntaxPosition_ as its base and rewinds the counter to that base before each leaf
''' initializer, so both leaves count from the same value.
''' </summary>
Module WdsUtil_Add_Image

    Public Function InitializeWdsUtilAddImageData() As MyCommandItemCollection
        With InitializeWdsUtilAddImageData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim index As Integer = -1

            globalNextSyntaxPosition_ += 1
            Dim preCurrentGlobalSyntaxPosition As Integer = globalNextSyntaxPosition_
            Dim postCurrentGlobalSyntaxPosition As Integer = preCurrentGlobalSyntaxPosition

            index += 1
            postCurrentGlobalSyntaxPosition += 1
            ' Without this rewind, the install image leaf would start from the value the boot
            ' image leaf left on the counter, one step higher.
            globalNextSyntaxPosition_ = preCurrentGlobalSyntaxPosition
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "boot image"
            .Item(index).FullName = ""
            .Item(index).SyntaxPosition = preCurrentGlobalSyntaxPosition
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = InitializeWdsUtilAddImageBootImageData()

            index += 1
            postCurrentGlobalSyntaxPosition += 1
            globalNextSyntaxPosition_ = preCurrentGlobalSyntaxPosition
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "install image"
            .Item(index).FullName = "installation image"
            .Item(index).SyntaxPosition = preCurrentGlobalSyntaxPosition
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = InitializeWdsUtilAddImageInstallationImageData()

            .Count = index + 1
        End With
    End Function

End Module
