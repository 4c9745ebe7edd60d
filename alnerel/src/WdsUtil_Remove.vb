Module WdsUtil_Remove
    ''' <summary>
    ''' Builds the parent list for wdsutil remove commands. Each item is a subcommand carrying its
    ''' own option list, and only the chosen one's data is used.
    ''' </summary>
    Public Function InitializeWdsUtilRemoveData() As MyCommandItemCollection
        Dim j As New MyCommandItemCollection
        j.ExtractDataOfSelectedItemOnly = True
        j.CurrentlySelectedItemIndex = -1
        'parent command will execute only selected subcommand's data
        'THE j() whose dat will be extracted. (i.e. its: - contrlBit/switch/displayname etc, that are shpwn as cmndLin and ar eto be executed)
        'j = theSelectedSubCommandsCollection only when the selected suibcommand chosen in the lsitview of the parent command has this property set to TRUE

        Dim index As Integer = -1
        ' Raises the shared counter by 3 and keeps that value as the base for all four
        ' subcommands.
        globalNextSyntaxPosition_ += 3
        Dim globalNextSyntaxPosition As Integer = globalNextSyntaxPosition_

        'wdsutil /remove-image
        '/Image:<ImageName name> 
        '/ImageType:[boot ¦ install] 
        '/ImageGroup:<ImageGroupName>
        '/Name:<DisplayName>
        '[/Description:<Description>]
        '[/Server:<ServerName>]

#Region "......................Image......................."
        ' Resets the shared counter to the base before each child builder runs. Each child adds 1
        ' to it, so without the reset the second branch would start one higher than the first.
        ' Example: base 20 gives every child base 21.
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "Image"
        j.Item(index).FullName = "Remove a boot or install image"
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Switch = "/remove-image"
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilRemoveImageData()


#End Region

#Region "......................Image group......................."
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "Image group"
        j.Item(index).FullName = "Remove an image group"
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Switch = "/remove-imagegroup"
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilRemoveImageGroupData()


#End Region

#Region "......................Multicast trans......................."
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "Multicast trans"
        j.Item(index).FullName = "Remove a multicast transmission for a Windows Deployment Services image"
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Switch = "/remove-multicasttransmission"
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilRemoveMtcstTransData()


#End Region

#Region "......................Namespace......................."
        index += 1 : globalNextSyntaxPosition_ = globalNextSyntaxPosition
        ReDim Preserve j.Item(index)
        j.Item(index).DisplayName = "Namespace"
        j.Item(index).FullName = "Remove a namespace"
        j.Item(index).SyntaxPosition = globalNextSyntaxPosition
        j.Item(index).Switch = "/remove-namespace"
        j.Item(index).Index = index
        j.Item(index).SubCommandsCollection = InitializeWdsUtilRemoveNamespaceData()


#End Region


        ' Four subcommands leave index at 3, so Count is 4.
        j.Count = index + 1
        Return j
    End Function
End Module
