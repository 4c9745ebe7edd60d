Option Explicit On 
Option Compare Binary

Module Interface_IPv6_Delete_PotentialRouter
    Public Function InitializeNetshInterfaceIPv6DeletePotentialRouterData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection
        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem
            Dim I As Integer = -1
            Dim syntaxPosition As Integer = 6
            I += 1 : syntaxPosition += 1
            ReDim Preserve .Item(I)
            ' The shared interface entry comes prebuilt from the call, and its Index,
            ' SyntaxPosition and Switch are overwritten afterwards to fit this command.
            .Item(I) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(I).Index = I
            .Item(I).SyntaxPosition = syntaxPosition
            .Item(I).Switch = "interface="
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "IPv6 Address"
            CI.Switch = "address="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            Dim HelpCI As New MyCommandItem
            I += 1 : syntaxPosition += 1
            HelpCI.Index = I
            HelpCI.DisplayName = "Help"
            HelpCI.Switch = "?"
            HelpCI.ExecuteOnDBLClick = True
            HelpCI.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpCI.IsHelpItem = True
            HelpCI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = HelpCI
            .Count = I + 1
        End With
        Return R
    End Function
End Module
