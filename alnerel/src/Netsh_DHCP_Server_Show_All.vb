' Builds and returns the parameter list for showing all DHCP server information. It holds only a
' target server item, which is not marked required, and a help entry. It follows the same append
' pattern as the other builders: help_ gives each slot and Index, and itemIndex_, starting at 7,
' gives the help entry its position.
Option Strict Off
Option Explicit On


Module Netsh_DHCP_Server_Show_All
    Public Function InitializeNetshDHCPServerShowAllData() As MyCommandItemCollection
        Dim help_ As Integer = -1
        Dim myCommandItem_ As MyCommandItem
        Dim myCommandItemCollection_ As MyCommandItemCollection = New MyCommandItemCollection
        ' itemIndex_ goes from 7 to 8 for target server and to 9 for Help.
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

        myCommandItem_.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        myCommandItem_.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem_.AutoQuote = True
        myCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Target server keeps fixed position 4 and is the list's only parameter item.
        myCommandItem_.SyntaxPosition = 4

        ' ReDim Preserve creates slot 0 before the item is stored in it.
        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myCommandItem_

        Dim myHelpCommandItem_ As New MyCommandItem
        help_ += 1
        itemIndex_ += 1
        myHelpCommandItem_.Index = help_
        myHelpCommandItem_.DisplayName = "Help"
        myHelpCommandItem_.Switch = "?"
        myHelpCommandItem_.ExecuteOnDBLClick = True
        myHelpCommandItem_.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpCommandItem_.IsHelpItem = True
        ' Help sits at position 9, the value itemIndex_ has reached after two increments.
        myHelpCommandItem_.SyntaxPosition = itemIndex_
        ReDim Preserve myCommandItemCollection_.Item(help_)
        myCommandItemCollection_.Item(help_) = myHelpCommandItem_

        ' Two items, in slots 0 and 1, give Count 2.
        myCommandItemCollection_.Count = help_ + 1

        InitializeNetshDHCPServerShowAllData = myCommandItemCollection_

    End Function


End Module
