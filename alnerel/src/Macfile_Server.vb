''' <summary>
''' Builds the option list for a server-settings command as one flat leaf collection. It holds the
''' item from InitializeMacfileServerSharedSwitchData, a maximum-sessions entry, a login-message
''' entry, and a Help entry last. Entries are appended by ReDim Preserve, with itmindx as slot and
''' Index and syntaxPos rising by one per entry. No entry here sets IsRequired.
''' </summary>
Module MacFile_Server
    Public Function InitializeMacFileServerData() As MyCommandItemCollection
        Dim myMacFileServerRoot As New MyCommandItemCollection
        With myMacFileServerRoot
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileServerItem As New MyCommandItem
        Dim itmindx As Integer = -1
        ' The pre-increment pattern gives positions 3, 4, 5 and 6 to slots 0 through 3.
        Dim syntaxPos As Integer = 2
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileServerRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileServerItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileServerItem
            .Index = itmindx
            .DisplayName = "Maximum Sessions"
            .Switch = "/maxsessions:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Maximum sessions is a plain text entry without AutoQuote.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileServerRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileServerItem
        End With
        myMacFileServerItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileServerItem
            .Index = itmindx
            .DisplayName = "Login Message"
            .Switch = "/loginmessage:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The login message sets AutoQuote, unlike maximum sessions.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileServerRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileServerItem
        End With
        ' insert Help here
        Dim myHelpItem As New MyCommandItem
        itmindx += 1
        syntaxPos += 1
        With myHelpItem
            .Index = itmindx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileServerRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' Four slots (0 to 3) are filled, so Count becomes 4.
            .Count = itmindx + 1
        End With
        Return myMacFileServerRoot
    End Function
End Module
