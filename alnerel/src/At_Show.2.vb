''' <summary>
''' Builds the show-schedules level: a single computer name entry with shared values group 49, whose
''' position is the next value of globalNextSyntaxPosition_. Unlike the delete branch, this
''' collection is not marked as the end of a branch.
''' </summary>
Module At_Show
    Public Function InitializeAtShowData() As MyCommandItemCollection

        Dim myCommandItemCollection_ As New MyCommandItemCollection
        ' Only slot 0 is filled. The array is trimmed to it after the entry is copied in.
        ReDim myCommandItemCollection_.Item(MAX_ITEMS)

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = True
        myCommandItemCollection_.IsEndOfBranch = False
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1

        Dim objCommandItem As New MyCommandItem
        Dim index As Int32 = -1

        ' Each call raises the shared counter by one, so the entry's position differs from one
        ' call to the next.
        globalNextSyntaxPosition_ += 1
        With objCommandItem
            index += 1
            .Index = index
            .DisplayName = "\\computername"
            .Switch = ""
            .SharedValuesGroupIndex = 49
            .InputControlType = ControlType.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = globalNextSyntaxPosition_
            myCommandItemCollection_.Item(index).AssignOtherInstanceToCurrent(objCommandItem)
        End With

        ReDim Preserve myCommandItemCollection_.Item(index)
        myCommandItemCollection_.Count = index + 1

        Return myCommandItemCollection_

    End Function
End Module
