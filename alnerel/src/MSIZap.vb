''' <summary>
''' Builds the flat option list for an MSI cleanup command line, one MyCommandItem per option plus a
''' closing help item, and returns it as a MyCommandItemCollection marked as a branch end. Each
''' option comes from Functions.InitializeMyCommandItem and gets its switch, control type and
''' background colour. It is then appended by growing the Item array by one with ReDim Preserve. Two
''' counters advance together: firstNewItem supplies the array slot and Index, and
''' itemSyntaxPosition the SyntaxPosition, so SyntaxPosition is always Index + 2. Options rule each
''' other out through hyphen-delimited ExclusiveList strings that name other items by switch or by
''' display name.
''' </summary>
Module MSIZap
    Public Function InitializeMSIZapData() As MyCommandItemCollection
        Dim ob_CurrentCommandItemCollection As MyCommandItemCollection
        Dim oChildParam As MyCommandItem

        ' These flags apply to the whole collection. The MapAdmin parent list sets
        ' ExtractDataOfSelectedItemOnly to True instead, and -1 matches no item because the
        ' indexes start at 0.
        ob_CurrentCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ob_CurrentCommandItemCollection.CurrentlySelectedItemIndex = -1
        ob_CurrentCommandItemCollection.IsEndOfBranch = True
        ' Starts at -1 so the first increment yields slot 0. After the last item it holds the
        ' highest used index, which is why Count is later taken as firstNewItem + 1.
        Dim firstNewItem As Integer = -1

        ' Starts at 1 and is raised before each item is stored, so the first option gets
        ' SyntaxPosition 2 and the help item, the eleventh, gets 12.
        Dim itemSyntaxPosition As Integer = 1

        '1 Remove All Win Installer Folders And Reg keys; Adjust Shared DLL Counts; Stop Win Installer Service
        oChildParam = Functions.InitializeMyCommandItem()
        ' Both counters are bumped before use. The ReDim below then extends Item to exactly
        ' firstNewItem + 1 elements, and Preserve keeps the items already stored.
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Remove All Win Installer Folders And Reg keys; Adjust Shared DLL Counts; Stop Win Installer Service"
        ' Excludes the product-code text box by its display name and the t, p, s and ? options by
        ' switch; item 9 uses exactly the same list.
        oChildParam.ExclusiveList = "-Product Code | MSI Package-t-p-s-?-"
        oChildParam.Switch = "*"
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '2 Remove In-Progress Key
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Remove In-Progress Key"
        ' Items 2, 5 and 7 share this exclusion string, which names the product-code box, the *
        ' option and the t option among its entries.
        oChildParam.ExclusiveList = "-Product Code | MSI Package-all products-*-t-"
        oChildParam.Switch = "p"
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam


        '3 Remove All Information
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Remove All Information"
        ' Excludes *, p, s and ?. The product-code item names t in its DependencyPolicies rather
        ' than in its ExclusiveList.
        oChildParam.ExclusiveList = "all products-*-p-s-?-"
        oChildParam.Switch = "t"
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '4 For All Users
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "For All Users"
        ' Items 4, 6 and 8 set no ExclusiveList, so they conflict with nothing through that field.
        oChildParam.Switch = "w"
        ' Items 4 to 8 set ConcatenateSwitchToPrevText, while items 1 to 3, 9 and 10 keep whatever
        ' the initializer gives.
        oChildParam.ConcatenateSwitchToPrevText = True
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '5 Remove Roll back Information
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Remove Roll back Information"
        oChildParam.ExclusiveList = "-Product Code | MSI Package-all products-*-t-"
        oChildParam.Switch = "s"
        oChildParam.ConcatenateSwitchToPrevText = True
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '6 ONLY Change ACLs To Admin Full Control For Any Specified Removal
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Just Change ACLs To Admin Full Control For Any Specified Removal"
        oChildParam.Switch = "a"
        oChildParam.ConcatenateSwitchToPrevText = True
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '7 Verbose Help
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Verbose Help"
        oChildParam.ExclusiveList = "-Product Code | MSI Package-all products-*-t-"
        oChildParam.Switch = "?"
        oChildParam.ConcatenateSwitchToPrevText = True
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '8 Force 'Yes' Response To Any Prompt
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Force 'Yes' Response To Any Prompt"
        oChildParam.Switch = "!"
        oChildParam.ConcatenateSwitchToPrevText = True
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '9 Remove All Products
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Remove All Products"
        oChildParam.ExclusiveList = "-Product Code | MSI Package-t-p-s-?-"
        oChildParam.Switch = "allproducts"
        ' The DependencyPolicies string begins with *, the switch of item 1, just as item 10's
        ' begins with t, the switch of item 3.
        oChildParam.DependencyPolicies = "*^13~14"
        oChildParam.InputControlType = InputControlTypeEnum.CheckBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam

        '10 Product Code | MSI Package
        oChildParam = Functions.InitializeMyCommandItem()
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildParam.Index = firstNewItem
        oChildParam.DisplayName = "Product Code | MSI Package"
        oChildParam.DependencyPolicies = "t^13~14"
        oChildParam.ExclusiveList = "*-p-s-?-all products-"
        ' This is the only text input in the list; the rest are check boxes apart from help. The
        ' filter uses the FileDialog "description|pattern" form, so browsing lists .msi files.
        oChildParam.AutoQuote = True
        oChildParam.FileFilterString = "MSI files(*.msi)|*.msi"
        oChildParam.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        oChildParam.InputControlType = InputControlTypeEnum.TextBox
        oChildParam.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oChildParam.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildParam


        ' Made with New rather than Functions.InitializeMyCommandItem and given no
        ' InputControlType. It is flagged as the help item, runs on double-click, and takes the
        ' help background colour instead of group 1's.
        Dim oChildhelp_Param As New MyCommandItem
        '11 Help
        firstNewItem = firstNewItem + 1
        itemSyntaxPosition = itemSyntaxPosition + 1
        oChildhelp_Param.Index = firstNewItem
        oChildhelp_Param.DisplayName = "Help"
        oChildhelp_Param.Switch = "/?"
        oChildhelp_Param.ExecuteOnDBLClick = True
        oChildhelp_Param.PermanentBgColor = globalHelpItemBackgroundColoR_
        oChildhelp_Param.IsHelpItem = True
        oChildhelp_Param.SyntaxPosition = itemSyntaxPosition
        ReDim Preserve ob_CurrentCommandItemCollection.Item(firstNewItem)
        ob_CurrentCommandItemCollection.Item(firstNewItem) = oChildhelp_Param

        ' Eleven items sit at indexes 0 to 10, so Count becomes 11. Because it is computed from
        ' firstNewItem, adding or removing an item above needs no change here.
        ob_CurrentCommandItemCollection.Count = firstNewItem + 1

        Return ob_CurrentCommandItemCollection


    End Function

End Module
