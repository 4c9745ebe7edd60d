''' <summary>
''' Builds the arguments of repair query: a required, auto-quoted volume text box with a folder
''' browse dialog, then Help, appended one slot at a time. The index and syntax counters rise
''' together for each item, and Count comes from the final index once both are added.
''' </summary>
Module FSUtil_Repair_Query
    Public Function InitializeFSUtilRepairQueryData() As MyCommandItemCollection
        Dim oMyCommandItemCollection As New MyCommandItemCollection
        With oMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim oMyCommandItem As New MyCommandItem
            Dim oMyCommandItemArrayIndex As Integer = -1
            ' The volume takes globalNextSyntaxPosition_ + 1 and Help takes + 2, since the counter is
            ' raised before each use.
            Dim intSyntaxPosition As Integer = globalNextSyntaxPosition_

            'volume pathname
            oMyCommandItem = InitializeMyCommandItem()
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oMyCommandItem
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "volume pathname"
                .Switch = ""
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ' ReDim Preserve grows the array to one slot and the assignment fills it; Help's later
            ' ReDim widens it to two without losing the volume.
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem

            'create the actual help item for this project and add it at the end
            Dim oHelp As New MyCommandItem
            ' Help is created with New MyCommandItem instead of InitializeMyCommandItem and closes
            ' the list.
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oHelp
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oHelp

            ' The index ends at 1, so Count is 2.
            .Count = oMyCommandItemArrayIndex + 1
        End With
        Return oMyCommandItemCollection
    End Function
End Module
