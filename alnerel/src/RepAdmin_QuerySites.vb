Option Strict Off
Option Explicit On

Module RepAdmin_QuerySites

    ''' <summary>
    ''' Builds the querysites field list: two site fields, then home server, credentials, retry and
    ''' help. Each block adds one slot, so the order of the blocks is the order of the items and of
    ''' their syntax positions.
    ''' </summary>
    Public Function InitializeRepAdminQuerySitesData() As MyCommandItemCollection
        Dim r_col As MyCommandItemCollection
        Dim r_item As MyCommandItem

        r_col = New MyCommandItemCollection
        r_col.ExtractDataOfSelectedItemOnly = False
        r_col.IsEndOfBranch = True
        ' -1 is below every valid item index, so the collection starts with no item selected.
        r_col.CurrentlySelectedItemIndex = -1

        r_item = New MyCommandItem

        Dim i As Integer = -1
        ' j stays one step ahead of i. Item k gets SyntaxPosition globalNextSyntaxPosition_ + k + 1,
        ' so the home server (k = 2) gets globalNextSyntaxPosition_ + 3. Reordering the blocks changes
        ' where each argument lands.
        Dim j As Integer = globalNextSyntaxPosition_
        '------------------------------
        'Source site:
        '------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "From-Site-RDN"
        r_item.AutoQuote = True
        r_item.IsRequired = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        ' ReDim Preserve to upper bound i keeps items 0..i-1 and opens slot i. Without it this
        ' assignment would be out of range.
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        ' This field has no switch and, unlike the source site, sets no AutoQuote, so it keeps
        ' what InitializeMyCommandItem gives it.
        r_item.DisplayName = "To-Site-RDN(s)"
        r_item.IsRequired = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Home server DNS name"
        r_item.Switch = "/homeserver:"
        '------------------------------
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.ConcatenateTextValueToPrevText = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Domain\User"
        r_item.Switch = "/u:"
        r_item.AutoQuote = True
        ' The user item uses group 5, the password item 6 and the retry item 74, with the same
        ' numbers in the queue and notifyopt builders. Keep them in step.
        r_item.SharedValuesGroupIndex = 5
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.BrowseDialogType = BrowseDialogTypeStruct.Users
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "User's password"
        'WARNING: any non null dependent policy character should be set as dependent policy for ALL dependent items otherwise this behaviour is undefined.
        r_item.DependencyPolicies = "/u:^1~2"
        r_item.Switch = "/pw:"
        r_item.SharedValuesGroupIndex = 6
        r_item.IsRequired = True
        r_item.ConcatenateTextValueToPrevText = True
        r_item.InputControlType = InputControlTypeEnum.TextBox
        r_item.IsPassword = True
        'set item background color
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = InitializeMyCommandItem()
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Retry failed DC binding"
        r_item.Switch = "/retry"
        r_item.InputControlType = InputControlTypeEnum.CheckBox
        'shared values group 74 = (other) Repadmin check box group
        r_item.SharedValuesGroupIndex = 74
        r_item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        '------------------------------
        'set the syntax position
        r_item.SyntaxPosition = j
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_item = Nothing
        '------------------------------
        i = i + 1
        j = j + 1
        '------------------------------
        r_item.Index = i
        r_item.DisplayName = "Help"
        r_item.Switch = "/help:querysites"
        r_item.ExecuteOnDBLClick = True
        r_item.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' The help item takes globalNextSyntaxPosition_ itself, one below the first field, while j
        ' keeps counting and is not used here.
        r_item.IsHelpItem = True
        'unique case!
        r_item.SyntaxPosition = globalNextSyntaxPosition_
        '------------------------------
        'add the item to the collection
        ReDim Preserve r_col.Item(i)
        r_col.Item(i) = r_item
        '------------------------------------------------------------------------------------------
        r_col.Count = i + 1
        Return r_col

    End Function


End Module
