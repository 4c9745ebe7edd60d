' Builds and returns the parameter list for adding an exclusion range to a DHCP multicast scope.
' Items are appended one at a time, growing the array by one element each time. The order is
' target server, target multicast scope, start IP, end IP, then a help entry. Two counters run in
' step: help_ gives each item's array slot and Index. itemIndex_, starting at 7, supplies
' SyntaxPosition for the items that have no fixed position.
Option Strict Off
Option Explicit On


Module DHCP_Server_V4_MScope_Add_ExcludeRange

    Public Function InitializeNetshDHCPServerV4MScopeAddExcludeRangeData() As MyCommandItemCollection
        ' help_ starts at -1 and is incremented before each item, so the first item lands in slot
        ' 0.
        Dim help_ As Integer = -1
        Dim myCommandItem_ As MyCommandItem
        Dim myCommandItemCollection_ As MyCommandItemCollection = New MyCommandItemCollection
        ' itemIndex_ is also bumped once per item, including the fixed-position ones. It reaches 9
        ' after the first two items, so start IP gets 10, end IP 11 and Help 12.
        Dim itemIndex_ As Integer = 7

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
        ' The list is marked as end of branch and starts with no item selected (-1).
        myCommandItemCollection_.IsEndOfBranch = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1
        myCommandItem_ = New MyCommandItem

        ' Each parameter item starts from what Functions.InitializeMyCommandItem returns, not from
        ' the previous item's settings.
        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "target server"

        myCommandItem_.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Target server takes fixed position 4. Help aside, it is the only item here not marked
        ' IsRequired.
        myCommandItem_.SyntaxPosition = 4

        ' ReDim Preserve grows the array to help_ + 1 elements while keeping earlier items. The
        ' slot must exist before the assignment on the next line.
        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_

        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "target multicast scope"

        myCommandItem_.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_MULTICAST_SCOPE
        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.IsRequired = True
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 is fixed here, while itemIndex_ has only reached 9.
        myCommandItem_.SyntaxPosition = 7

        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_

        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "start IP"

        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.IsRequired = True
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem_.SyntaxPosition = itemIndex_

        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_

        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "end IP"

        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.IsRequired = True
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem_.SyntaxPosition = itemIndex_

        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_


        ' Help is built with New MyCommandItem rather than Functions.InitializeMyCommandItem. It
        ' carries the switch ? and takes the last position, 12.
        Dim myHelpCommandItem_ As New MyCommandItem
        help_ += 1
        itemIndex_ += 1
        myHelpCommandItem_.Index = help_
        myHelpCommandItem_.DisplayName = "Help"
        myHelpCommandItem_.Switch = "?"
        myHelpCommandItem_.ExecuteOnDBLClick = True
        myHelpCommandItem_.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpCommandItem_.IsHelpItem = True
        myHelpCommandItem_.SyntaxPosition = itemIndex_
        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myHelpCommandItem_

        ' help_ now holds the last slot, 4, so Count becomes 5.
        myCommandItemCollection_.Count = help_ + 1

        InitializeNetshDHCPServerV4MScopeAddExcludeRangeData = myCommandItemCollection_

    End Function

End Module
