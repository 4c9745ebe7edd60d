Imports ComponentBusinessLogic
''' <summary>
''' This form has the same fields, order and fixed positions as the queryjournal form: a required
''' volume path from a folder browser, then Help. Each call returns a new collection. The literal
''' positions 4 and 5 keep this form independent of globalNextSyntaxPosition_.
''' </summary>
Module FSUtil_Volume_DiskFreeSpace
    ''' <summary>
    ''' Builds the free-space form: one required, quoted volume path from a folder browser at
    ''' position 4, then Help at 5.
    ''' </summary>
    Public Function InitializeFSUtilVolumeDiskFreeSpaceData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            ' ReDim .Item(1) gives two slots, matching Count = 2. Change both together.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            With myMyCommandItem
                .Index = 0
                .DisplayName = "Volume/Path Name"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 4 is a fixed number here, where the transaction forms add one to the
                ' shared counter.
                .SyntaxPosition = 4
            End With
            .Item(0) = myMyCommandItem
            ' A new instance is made before Help is filled, so Help starts from a blank item
            ' rather than the volume field's settings.
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 1
                .DisplayName = "Help"
                .Switch = ""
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
