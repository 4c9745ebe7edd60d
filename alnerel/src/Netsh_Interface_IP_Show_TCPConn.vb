Option Explicit On 
Option Compare Binary

Module Netsh_Interface_IP_Show_TCPConn
    Public Function InitializeNetshInterfaceIPShowTCPConnData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection
        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem
            Dim I As Integer = -1
            Dim syntaxPosition As Integer = 5
            ' Resetting CI before each entry gives a fresh item, so no field from the previous
            ' entry carries over.
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Local IP Address"
            CI.Switch = "localaddress="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Local Port"
            CI.Switch = "localport="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Remote IP Address"
            CI.Switch = "remoteaddress="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Remote Port"
            CI.Switch = "remoteport="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Refresh Rate"
            ' The refresh entry is the fifth value entry, so it gets index 4 and syntax position
            ' 10.
            CI.Switch = "rr="
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = CI
            ' The help entry is added last so it sits after every value entry, at index 5 and
            ' position 11.
            Dim HelpCI As New MyCommandItem
            I += 1 : syntaxPosition += 1
            HelpCI.Index = I
            HelpCI.DisplayName = "Help"
            HelpCI.Switch = "/?"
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
