''' <summary>
''' Builds the input-field list for setting lease lifetimes on an IPv6 scope: optional target
''' server, required target scope, a check box whose switch is isiana=1, optional preferred=,
''' valid=, t1= and t2= text fields, and a Help entry. Fields are appended in block order to the
''' returned collection's Item array with Index equal to slot, and Count is set from the final
''' index. Every field after the scope takes its syntax position from one counter seeded at
''' LastSyntaxIndex, so inserting a block shifts all later positions.
''' </summary>
Module DHCP_Server_V6_Scope_Set_Lease

    Public Function InitializeNetshDHCPServerV6ScopeSetLeaseData() As MyCommandItemCollection

        InitializeNetshDHCPServerV6ScopeSetLeaseData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeSetLeaseData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6ScopeSetLeaseData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        ' The increment at the top of each block turns -1 into slot 0 for the server and ends at
        ' slot 7 for help.
        Dim ItemIndex As Integer = -1
        ' With LastSyntaxIndex = 7 the checkbox gets 10, preferred 11, valid 12, t1 13, t2 14 and
        ' help 15.
        Dim ItemSyntaxPos As Integer = LastSyntaxIndex

        '//---FIRST ITEM
        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target server"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The server keeps the constant position 4 even though the counter has already advanced
        ' here.
        Item.SyntaxPosition = 4

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item


        '//---SECOND ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target scope"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_V6_SCOPE
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The scope sits at LastSyntaxIndex; the counter value this block uses up goes to no
        ' field.
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item

        '//---THIRD ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "for IANA address"
        ' The switch carries its own value, isiana=1, and the check box sets neither AutoQuote nor
        ' IsRequired, unlike the text fields that follow it.
        Item.Switch = "isiana=1"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item


        '//---FOURTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "IANA address prefered life time"
        ' None of the four lifetime fields is required; each pairs a switch ending in = with the
        ' entered text and sets ConcatenateTextValueToPrevText.
        Item.Switch = "preferred="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item

        '//---FIFTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "IANA address valid life time"
        Item.Switch = "valid="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item

        '//---SIXTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "t1"
        ' t1 and t2 follow valid in the counter sequence, so inserting a field before them shifts
        ' their positions and help's.
        Item.Switch = "t1="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item

        '//---SEVENTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "t2"
        Item.Switch = "t2="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = Item

        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        ' Help is built with New rather than InitializeMyCommandItem, so only the values set here
        ' apply.
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex)
        ' Eight fields are stored, so ItemIndex ends at 7 and the Count set next is 8.
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeSetLeaseData.Count = ItemIndex + 1

    End Function

End Module
