''' <summary>
''' Builds the argument collection for repair initiate by appending items with ReDim Preserve, each
''' taking the next array index and the next syntax position. The counters start at -1 and at
''' globalNextSyntaxPosition_, which is read once on entry, so that global must hold the right base
''' before this is called. Count is set only after the last append, from the final index.
''' </summary>
Module FSUtil_Repair_Initiate
    ''' <summary>
    ''' Arguments of repair initiate: the required volume and file reference number, then Help.
    ''' Positions count up from globalNextSyntaxPosition_.
    ''' </summary>
    Public Function InitializeFSUtilRepairInitiateData() As MyCommandItemCollection
        Dim oMyCommandItemCollection As New MyCommandItemCollection
        With oMyCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim oMyCommandItem As New MyCommandItem
            Dim oMyCommandItemArrayIndex As Integer = -1
            ' The volume takes globalNextSyntaxPosition_ + 1, the file reference number + 2 and Help +
            ' 3.
            Dim intSyntaxPosition As Integer = globalNextSyntaxPosition_

            'volume pathname
            oMyCommandItem = InitializeMyCommandItem()
            ' Index and position are both raised before the item is filled in, so index 0 pairs
            ' with the base position plus one.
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
            ' Each ReDim Preserve widens the array by exactly one slot and keeps what it already
            ' holds; the next line fills the new slot.
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem

            'File Reference number
            oMyCommandItem = InitializeMyCommandItem()
            oMyCommandItemArrayIndex += 1
            intSyntaxPosition += 1
            With oMyCommandItem
                .Index = oMyCommandItemArrayIndex
                .DisplayName = "File Reference number"
                .Switch = ""
                ' The file reference number has no browse dialog but, like the volume, is required
                ' and auto-quoted.
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = intSyntaxPosition
            End With
            ReDim Preserve .Item(oMyCommandItemArrayIndex)
            .Item(oMyCommandItemArrayIndex) = oMyCommandItem

            'create the actual help item for this project and add it at the end
            Dim oHelp As New MyCommandItem
            ' Help is built with New MyCommandItem rather than InitializeMyCommandItem, with an
            ' empty Switch, no IsRequired and the help colour.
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


            ' Three appends leave the index at 2, so Count is 3 and matches the array's length.
            .Count = oMyCommandItemArrayIndex + 1
        End With

        Return oMyCommandItemCollection
    End Function
End Module
