''' <summary>
''' Builds the show submenu under contacts with three entries at syntax position 6. Contacts and
''' Help run directly and are flagged ExecuteOnDBLClick, while XMLFile holds the file-name parameter
''' list built by InitializeNetshP2PCollaborationContactShowXMLFileData.
''' </summary>
Module P2P_Collaboration_Contact_Show

    Public Function InitializeNetshP2PCollaborationContactShowData() As MyCommandItemCollection
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        ' This is one level deeper than the contact menu's 5, and the XML file list starts its own
        ' counter at this same 6.
        Dim SyntaxPosition As Integer = 6

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Contacts"
        Dat.Item(i).FullName = "Show Contact Data"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "contacts"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Help"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "?"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "XMLFile"
        Dat.Item(i).FullName = "XML File Contents"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "xml"
        Dat.Item(i).Index = i
        ' The sub-list is built right away; its file field lands at position 7 and its Help at 8.
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactShowXMLFileData()

        Dat.Count = i + 1
        Return Dat
    End Function


End Module
