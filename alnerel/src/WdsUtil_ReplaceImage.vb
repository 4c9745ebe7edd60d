Module WdsUtil_ReplaceImage
    ''' <summary>
    ''' Parent list with two branches, boot and install. Only the selected branch's options are
    ''' used.
    ''' </summary>
    Public Function InitializeWdsUtilReplaceImageData() As MyCommandItemCollection
        Dim j As New MyCommandItemCollection
        j.ExtractDataOfSelectedItemOnly = True
        j.CurrentlySelectedItemIndex = -1
        'parent command will execute only selected subcommand's data
        'THE j() whose dat will be extracted. (i.e. its: - contrlBit/switch/displayname etc, that are shpwn as cmndLin and ar eto be executed)
        'j = theSelectedSubCommandsCollection only when the selected suibcommand chosen in the lsitview of the parent command has this property set to TRUE


        Dim index As Integer = -1
        ' Unlike the remove parent, this adds 1 to the shared counter. Both branches reset to this
        ' base.
        globalNextSyntaxPosition_ += 1
        Dim globalNextSyntaxPosition As Integer = globalNextSyntaxPosition_



#Region "......................boot image......................."
        ' Reset before the child builder runs, so the install branch starts from the same base as
        ' the boot branch rather than one higher.
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "boot image"
        j.Item(index).FullName = ""
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilReplaceImageBootImageData()

#End Region


#Region "......................install image......................."
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "install image"
        j.Item(index).FullName = "installation image"
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilReplaceImageInstallationImageData()

#End Region


        j.Count = index + 1
        Return j
    End Function
End Module
