' Builds the image-setting branch: two items, boot image and install image, at the same syntax
' position, each owning the option collection built by its own function.
' ExtractDataOfSelectedItemOnly is True here, unlike the leaf option lists.
Option Strict Off
Option Explicit On

Module WdsUtil_Set_Image

    Function InitializeWdsUtilSetImageData() As MyCommandItemCollection
        Dim tmpItemsCollection As MyCommandItemCollection
        With tmpItemsCollection
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim tmpCount As Integer = -1
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1


        Dim nextSyntaxPos As Integer = globalNextSyntaxPosition_
        tmpCount = tmpCount + 1
        ' Reset to the branch position before each child call, so the second child starts from the
        ' same counter value as the first rather than one the first child moved. Entering at 4,
        ' both items sit at 5 and the boot-image child numbers /image 7.
        globalNextSyntaxPosition_ = nextSyntaxPos

        ReDim Preserve tmpItemsCollection.Item(tmpCount)

        tmpItemsCollection.Item(tmpCount).DisplayName = "boot image"
        tmpItemsCollection.Item(tmpCount).FullName = ""
        tmpItemsCollection.Item(tmpCount).SyntaxPosition = nextSyntaxPos
        tmpItemsCollection.Item(tmpCount).Index = tmpCount
        tmpItemsCollection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilSetImageBootImageData()

        tmpCount = tmpCount + 1
        globalNextSyntaxPosition_ = nextSyntaxPos

        ReDim Preserve tmpItemsCollection.Item(tmpCount)

        tmpItemsCollection.Item(tmpCount).DisplayName = "install image"
        tmpItemsCollection.Item(tmpCount).FullName = "installation image"
        tmpItemsCollection.Item(tmpCount).SyntaxPosition = nextSyntaxPos
        tmpItemsCollection.Item(tmpCount).Index = tmpCount
        tmpItemsCollection.Item(tmpCount).SubCommandsCollection = InitializeWdsUtilSetImageInstallationImageData()

        tmpItemsCollection.Count = tmpCount + 1
        InitializeWdsUtilSetImageData = tmpItemsCollection
    End Function

End Module
