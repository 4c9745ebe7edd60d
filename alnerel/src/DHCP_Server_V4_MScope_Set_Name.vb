' Builds and returns the parameter list for renaming a DHCP multicast scope. The items, in order,
' are target server, target multicast scope, new name, then a help entry. It uses the same append
' pattern as the exclude-range builder: help_ gives each slot and Index. itemIndex_, starting at 7
' and bumped once per item, gives positions to the items without a fixed one.
Option Strict Off
Option Explicit On


Module DHCP_Server_V4_MScope_Set_Name

    Public Function InitializeNetshDHCPServerV4MScopeSetNameData() As MyCommandItemCollection
        Dim help_ As Integer = -1
        Dim myCommandItem_ As MyCommandItem
        Dim myCommandItemCollection_ As MyCommandItemCollection = New MyCommandItemCollection
        ' With one increment per item, new name gets itemIndex_ 10 and Help gets 11.
        Dim itemIndex_ As Integer = 7

        myCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollection_.IsEndOfBranch = True
        myCommandItemCollection_.CurrentlySelectedItemIndex = -1
        myCommandItem_ = New MyCommandItem

        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "target server"

        ' Target server and target multicast scope are the only items given a shared-values group;
        ' new name gets none.
        myCommandItem_.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Target server keeps fixed position 4 and, unlike the next two items, is not marked
        ' IsRequired.
        myCommandItem_.SyntaxPosition = 4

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
        ' Position 7 is fixed rather than taken from itemIndex_, which is 9 at this point.
        myCommandItem_.SyntaxPosition = 7

        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_

        myCommandItem_ = Functions.InitializeMyCommandItem

        help_ += 1
        itemIndex_ += 1
        myCommandItem_.Index = help_
        myCommandItem_.DisplayName = "new name"

        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.IsRequired = True
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem_.SyntaxPosition = itemIndex_

        ' ReDim Preserve extends the array to three elements without losing the two items already
        ' stored.
        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_


        ' The help entry is created directly, not through Functions.InitializeMyCommandItem, and
        ' uses the switch ?.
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

        ' Four items were added in slots 0 to 3, so Count is 4.
        myCommandItemCollection_.Count = help_ + 1

        InitializeNetshDHCPServerV4MScopeSetNameData = myCommandItemCollection_

    End Function

End Module
