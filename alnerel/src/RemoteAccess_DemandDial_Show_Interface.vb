' Builds the leaf for a demand dial interface name: a required, quoted text field plus a help
' entry. It marks the end of the branch and extracts data from all items rather than only the
' selected one. The shared position counter is bumped once, and each item then takes the next
' value of a local copy.
Option Strict On
Module RemoteAccess_DemandDial_Show_Interface
    Public Function InitializeNetshRemoteAccessDemandDialShowInterfaceData() As MyCommandItemCollection
        Dim retVal As New MyCommandItemCollection()
        retVal.ExtractDataOfSelectedItemOnly = False
        retVal.IsEndOfBranch = True
        retVal.CurrentlySelectedItemIndex = -1
        Dim item As New MyCommandItem()

        Dim currentIndex As Integer = -1

        globalNextSyntaxPosition_ += 1
        ' Example: a counter of 7 on entry becomes 8, the name field gets 9 and Help gets 10.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_


        item = Functions.InitializeMyCommandItem()
        currentIndex += 1
        currentSyntaxPosition += 1
        item.Index = currentIndex
        item.DisplayName = "Interface Name"
        item.Switch = "name="
        ' The name field is put in shared values group 49.
        item.SharedValuesGroupIndex = 49
        item.InputControlType = InputControlTypeEnum.TextBox
        ' Only the name field is required; the help entry is not.
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex) = item

        ' The help item is built from a fresh MyCommandItem rather than through
        ' Functions.InitializeMyCommandItem.
        Dim helpItem As New MyCommandItem()
        currentIndex += 1
        currentSyntaxPosition += 1
        helpItem.Index = currentIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve retVal.Item(currentIndex)
        retVal.Item(currentIndex) = helpItem


        ' Count becomes 2 for indices 0 and 1.
        retVal.Count = currentIndex + 1
        Return retVal
    End Function
End Module
