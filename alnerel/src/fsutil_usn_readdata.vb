Imports ComponentBusinessLogic
''' <summary>
''' The layout matches the queryjournal form, except that the first field is a file name picked with
''' a file-open browser instead of a folder. Both items have the fixed positions 4 and 5, so
''' globalNextSyntaxPosition_ plays no part. Each call builds a new two-item collection.
''' </summary>
Module FSUtil_USN_ReadData
    ''' <summary>
    ''' Builds the readdata form: one required, quoted file name from a file-open browser at
    ''' position 4, then Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilUSNReadDataData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            ' Count = 2 matches the two slots from ReDim .Item(1).
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            With myMyCommandItem
                .Index = 0
                .DisplayName = "File Name"
                ' FileOpen here, where the volume forms use Folder, because this field names a
                ' single file.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = myMyCommandItem
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 1
                .DisplayName = "Help"
                .Switch = ""
                ' Help is set to run on double-click, as on every form in this document.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With
            .Item(1) = myMyCommandItem
        End With
        Return myMyCommandItemCollection
    End Function
End Module
