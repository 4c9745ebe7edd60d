Option Strict On

Module FileCompare   '< Control ID 49 >

#Region " Initialize Data for the selected Control "

    ''' <summary>
    ''' Builds the option list for the file compare tool. Items are added in command-line order:
    ''' switches first, then the /n count, then the two files, with the help item last. Each item's
    ''' Index matches its array slot.
    ''' </summary>
    Public Function InitializeFileCompareData() As MyCommandItemCollection
        InitializeFileCompareData = New MyCommandItemCollection
        With InitializeFileCompareData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below the first item index of 0, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1
            Dim MyItem As New MyCommandItem
            ' Starts one below zero because every block raises Index before using it. The first
            ' item gets 0, and the help item, the 14th, gets 13.
            Dim Index As Integer = -1
            ' Syntaxpos in the blocks below is this same variable, since Visual Basic ignores case
            ' in names. It starts at 2 and is raised before each item, so /b gets 3 and help gets
            ' 16. Positions follow insertion order, so moving a block moves its switch in the
            ' built command.
            Dim SyntaxPos As Integer = 2

            '  Create items

            ' Switch Item(s)
            ' ------------------------------------------------------------
            '  "/B"   =  Uses binary comparison.
            '  "/A"   "Displays differences in ASCII characters.
            '  "/C"   =  The case of letters is not significant. For example, the letters "a" and "A" are considered equivalent.'
            '  "/L"   =  Compares files as ASCII text files.'
            '  "/LBn" =  Sets the maximum consecutive mismatches to the specified number of lines. Default is 100'
            '  "/N"   =  Displays the line numbers on an ASCII comparison.'
            '  "/OFFLINE"   =  Does not skip files with offline attribute set. For more information about offline files, see Files. '
            '  "/T"   =  Does not expand tabs to spaces.'
            '  "/U"   =  Compares the files as UNICODE text.'
            '  "/W"   =  Ignores the amount of white space within lines.'
            '  "/n"   =  Specifies the number of consecutive lines that must match after a mismatch.'

            'B - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            ' The later DependencyPolicies strings name "/b" literally. Changing this switch text
            ' means changing those strings too.
            MyItem.Index = Index : MyItem.DisplayName = "Perform Binary Comparison" : MyItem.Switch = "/b"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ' Grows the array to Index + 1 slots and keeps the items already stored. The slot
            ' written must be the same Index given to MyItem.Index.
            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            'A - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Only First And LastLines" : MyItem.Switch = "/a"
            ' The policy text names the /b item by its switch. Its numeric parts are left as they
            ' stand.
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'C - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Ignore Case Of Letters" : MyItem.Switch = "/c"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'L - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Compare Files As ASCII Text Files" : MyItem.Switch = "/l"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'LB - AddItem  : "/LBn" This is an extension of the L switch, so it depends on the L switch 
            '                to be turned on 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Maximum Consecutive Mismatched Lines" : MyItem.Switch = "/lb"
            MyItem.DependencyPolicies = "/l^14~24"
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            ' The typed value is joined to the switch text to give the /LBn form shown above, so a
            ' value of 100 yields /lb100.
            MyItem.ConcatenateTextValueToPrevText = True
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'N = AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display ASCII Comparison Line Numbers" : MyItem.Switch = "/n"
            ' This and the /lb policy are the only ones here that name /l rather than /b.
            MyItem.DependencyPolicies = "/l^14~24"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            ' OFFLINE - no description found
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Dont Skip Files With Offline Attribute" : MyItem.Switch = "/offline"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'T = AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Dont Expand Tabs To Spaces" : MyItem.Switch = "/t"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'U = AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Compare Files As UNICODE Text Files" : MyItem.Switch = "/u"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'W = AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Compresse White Space For Comparison" : MyItem.Switch = "/w"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            ' TextBox Item(s)
            ' -------------------------------------------------------------

            '  "[drive1:][path1]filename1"    =  Specifies first file or set of files to compare. 

            '  "[drive2:][path2]filename2"    =  Specifies second file or set of files to compare. 
            '  "/n"   =  Specifies the number of consecutive lines that must match after a mismatch.


            'n - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            ' The switch is a bare "/" because the count itself forms the switch. With
            ' concatenation, a typed 5 gives /5, which is the "/n" form.
            MyItem.Index = Index : MyItem.DisplayName = "Consecutive Lines That Must Match After Mismatch" : MyItem.Switch = "/"
            MyItem.DependencyPolicies = "/b^24~0"
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            MyItem.ConcatenateTextValueToPrevText = True
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'filename1 - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            ' No Switch is set, so only the path is placed in the command. Both files are marked
            ' required.
            MyItem.Index = Index : MyItem.DisplayName = "[drive1:][path1]filename 1" : MyItem.IsRequired = True
            MyItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            MyItem.AutoQuote = True
            ' Group 2 colour sets the file inputs apart from the group 1 switches.
            MyItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'filename2 - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "[drive2:][path2]filename 2" : MyItem.IsRequired = True
            MyItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            MyItem.AutoQuote = True
            MyItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            ' Help Item
            Dim HitemX As New MyCommandItem
            Index += 1
            Syntaxpos += 1
            HitemX.Index = Index : HitemX.DisplayName = "Help" : HitemX.Switch = "/?" : HitemX.ExecuteOnDBLClick = True
            HitemX.PermanentBgColor = globalHelpItemBackgroundColoR_
            HitemX.IsHelpItem = True : HitemX.SyntaxPosition = Syntaxpos
            ReDim Preserve .Item(Index)
            .Item(Index) = HitemX

            ' Count is taken from the last Index. Each block must raise Index exactly once and
            ' store its item, or Count and the array length drift apart.
            .Count = Index + 1
        End With
    End Function
#End Region

End Module
