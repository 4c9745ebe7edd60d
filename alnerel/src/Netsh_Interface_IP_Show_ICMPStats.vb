' Builds and returns a collection with one refresh-rate entry ("rr=") and a trailing "/?" help
' entry. It uses the same running index and syntax-position counters as the other builders and
' marks the collection as the end of a branch with nothing selected.
Option Explicit On
Option Strict On

Module Netsh_Interface_IP_Show_ICMPStats
    Public Function InitializeNetshInterfaceIPShowICMPStatsData() As MyCommandItemCollection
        Dim tmpMyCommandItemCollection As New MyCommandItemCollection
        tmpMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False

        tmpMyCommandItemCollection.IsEndOfBranch = True
        tmpMyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As New MyCommandItem
        Dim tmpMyCommandItemIndex As Integer = -1
        ' Starting at -1 and 5 and raising both before each entry gives the refresh-rate entry
        ' Index 0 and SyntaxPosition 6, and the help entry Index 1 and SyntaxPosition 7.
        Dim tmpSyntaxPosition As Integer = 5

        tmpMyCommandItem = InitializeMyCommandItem()
        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpMyCommandItem.DisplayName = "RefreshRate(Seconds)"
        ' This entry does not set AutoQuote, so it keeps whatever value InitializeMyCommandItem
        ' gives it. The Interfaces builder sets AutoQuote on its "rr=" entry.
        tmpMyCommandItem.Switch = "rr="
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.ConcatenateTextValueToPrevText = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpMyCommandItem

        ' The help entry is built with New, not InitializeMyCommandItem, so only the fields set
        ' below differ from the type's defaults.
        Dim tmpHelpMyCommandItem As New MyCommandItem

        tmpMyCommandItemIndex += 1
        tmpSyntaxPosition += 1
        tmpHelpMyCommandItem.Index = tmpMyCommandItemIndex
        tmpHelpMyCommandItem.DisplayName = "Help"
        tmpHelpMyCommandItem.Switch = "/?"
        tmpHelpMyCommandItem.ExecuteOnDBLClick = True
        tmpHelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        tmpHelpMyCommandItem.IsHelpItem = True
        tmpHelpMyCommandItem.SyntaxPosition = tmpSyntaxPosition
        ReDim Preserve tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex)
        tmpMyCommandItemCollection.Item(tmpMyCommandItemIndex) = tmpHelpMyCommandItem
        ' Count is the last index plus one, which is 2 here.
        tmpMyCommandItemCollection.Count = tmpMyCommandItemIndex + 1
        InitializeNetshInterfaceIPShowICMPStatsData = tmpMyCommandItemCollection
    End Function

End Module
