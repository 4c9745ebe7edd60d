''' <summary>
''' Builds the repair state arguments by appending a volume text box and then Help with ReDim
''' Preserve, from counters starting at -1 and at globalNextSyntaxPosition_, and derives Count from
''' the final index.
''' </summary>
Module FSUtil_Repair_State
    ''' <summary>
    ''' Arguments of repair state: the volume, then Help, at globalNextSyntaxPosition_ + 1 and + 2.
    ''' </summary>
    Public Function InitializeFSUtilRepairStateData() As MyCommandItemCollection
        Dim oMyCommandItemCollection As New MyCommandItemCollection
        With oMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim oMyCommandItem As New MyCommandItem
            Dim oMyCommandItemArrayIndex As Integer = -1
            ' Both counters rise before each item, so the volume gets index 0 and Help gets index
            ' 1.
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
                ' Unlike the volume items of the other repair entries, this one sets no
                ' IsRequired, though it keeps the folder browse dialog and AutoQuote.
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem


            'create the actual help item for this project and add it at the end
            Dim oHelp As New MyCommandItem
            ' Help is built with New MyCommandItem, not InitializeMyCommandItem, and has an empty
            ' Switch.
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


            ' Index 1 gives Count 2, matching the two slots.
            .Count = oMyCommandItemArrayIndex + 1
        End With
        Return oMyCommandItemCollection
    End Function
End Module
