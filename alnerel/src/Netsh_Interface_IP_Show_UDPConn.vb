Option Explicit On 
Option Compare Binary

''' <summary>
''' Builds a new option list for the UDP connection display on each call. The item array grows by
''' one slot per option, so each item's Index equals its array slot. Every option starts from
''' InitializeMyCommandItem, while Help starts from New and carries only the help fields set here.
''' The collection is marked as the end of its branch with nothing selected. Count is set only after
''' the last item is stored, so it equals the array length.
''' </summary>
Module Netsh_Interface_IP_Show_UDPConn
    ''' <summary>
    ''' Same layout as the TCP command but without the remote address and port: three options then
    ''' Help, giving Count 4 and syntax positions 6 through 9.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPShowUDPConnData() As MyCommandItemCollection
        Dim R As New MyCommandItemCollection
        With R
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim CI As New MyCommandItem
            Dim I As Integer = -1
            ' Incremented before each item, so the first option takes position 6.
            Dim syntaxPosition As Integer = 5
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Local IP Address"
            CI.Switch = "localaddress="
            ' Every option here is a plain text box, and none has combo box choices.
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = syntaxPosition
            ' Grows the array by one slot and keeps the earlier items.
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
            ' Refresh Rate takes index 2 and syntax position 8, directly after Local Port.
            CI = InitializeMyCommandItem()
            I += 1 : syntaxPosition += 1
            CI.Index = I
            CI.DisplayName = "Refresh Rate"
            CI.Switch = "rr="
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
            HelpCI.Switch = "/?"
            HelpCI.ExecuteOnDBLClick = True
            HelpCI.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpCI.IsHelpItem = True
            HelpCI.SyntaxPosition = syntaxPosition
            ReDim Preserve .Item(I)
            .Item(I) = HelpCI
            ' Help sits at index 3, so Count becomes 4, matching the four stored slots.
            .Count = I + 1
        End With
        Return R
    End Function
End Module
