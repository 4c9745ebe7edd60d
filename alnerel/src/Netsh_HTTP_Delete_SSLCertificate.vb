''' <summary>
''' Builds the fields for deleting an SSL certificate binding: one required ipport= text field, then
''' a /? help item that runs on double-click. Both items share the index and syntax position
''' counters, are appended to the collection's array in order, and the collection gets its final
''' count before it is returned.
''' </summary>
Module Netsh_HTTP_Delete_SSLCertificate
    Public Function InitializeNetshHTTPDeleteSSLCertificateData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim card As New MyCommandItem
        With CommandItemCollection

            ' This is a leaf collection: every field contributes, and the tree ends here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' The value -1 marks that no field is selected at the start.
            .CurrentlySelectedItemIndex = -1

            ' index is raised before each use, so ipport lands in slot 0 and help in slot 1, and
            ' each Index matches its slot.
            Dim index As Integer = -1
            ' ipport takes position 5 and help takes 6, one after the parent's 4.
            Dim syntaxPosition As Integer = 4

            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "IP Address:Port"
                .Switch = "ipport="
                .InputControlType = InputControlTypeEnum.TextBox

                ' ipport is the only field marked required.
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ' The array is resized to index plus one slot, and the items already stored are kept.
            ReDim Preserve .Item(index)
            .Item(index) = card


            Dim HelpItem As New MyCommandItem
            index += 1 : syntaxPosition += 1
            With HelpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = HelpItem


            ' ipport and help give index 1 and Count 2.
            .Count = index + 1

            Return CommandItemCollection

        End With
    End Function

End Module
