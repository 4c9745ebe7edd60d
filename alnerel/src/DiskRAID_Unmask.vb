''' <summary>
''' Builds the option list for an unmask command with six entries: three checkboxes (all, none, add)
''' that each name the other two as exclusive, two text boxes (wwn= and initiator=) that exclude
''' each other, and an uninstall checkbox. Each entry comes from InitializeMyCommandItem, is filled
''' in, and is appended to the collection's Item array with ReDim Preserve at index K, which also
''' becomes the entry's Index. Syntax positions are numbered from the shared
''' globalNextSyntaxPosition_ counter, which this function advances only once.
''' </summary>
Module DiskRAID_Unmask

    Public Function InitializeDiskRAIDUnmaskData() As MyCommandItemCollection

        Dim Itm As MyCommandItemCollection = Nothing

        Dim myItm As MyCommandItem = Nothing

        ' Collection-level settings: the list is marked as the end of a branch and starts with no
        ' item selected (-1).
        Itm.ExtractDataOfSelectedItemOnly = False
        Itm.IsEndOfBranch = True
        Itm.CurrentlySelectedItemIndex = -1

        Dim K As Integer
        Dim m As Integer

        ' K starts at -1 so the first increment gives index 0, and K always holds the last filled
        ' slot.
        K = -1

        ' The shared counter moves by one step only, and then m counts on locally. If the counter
        ' was 10, it becomes 11, the six items get positions 12 through 17, and the counter stays
        ' at 11.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        m = globalNextSyntaxPosition_


        K = K + 1

        myItm = InitializeMyCommandItem()
        m = m + 1

        myItm.Index = K
        myItm.DisplayName = "make LUN accessible from all hosts "
        myItm.Switch = "all"
        myItm.DependencyPolicies = "none^14~0,add^14~0"
        ' ExclusiveList names the other two mode switches, each followed by a dash. The same
        ' switches appear in DependencyPolicies.
        myItm.ExclusiveList = "none-add-"
        myItm.InputControlType = InputControlTypeEnum.CheckBox
        myItm.IsRequired = True
        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m
        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm

        K = K + 1

        myItm = InitializeMyCommandItem()
        m = m + 1

        myItm.Index = K
        myItm.DisplayName = "make LUN not accessible to any host "
        myItm.Switch = "none"
        myItm.DependencyPolicies = "all^14~0,add^14~0"
        myItm.ExclusiveList = "all-add-"
        myItm.InputControlType = InputControlTypeEnum.CheckBox
        myItm.IsRequired = True
        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m
        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm

        K = K + 1

        myItm = InitializeMyCommandItem()
        m = m + 1

        myItm.Index = K
        myItm.DisplayName = "add"
        myItm.Switch = "add"
        myItm.DependencyPolicies = "none^14~0,all^14~0"
        myItm.ExclusiveList = "none-all-"
        myItm.InputControlType = InputControlTypeEnum.CheckBox
        myItm.IsRequired = True
        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m
        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm

        K = K + 1

        myItm = InitializeMyCommandItem()
        m = m + 1

        myItm.Index = K
        myItm.DisplayName = " world-wide name(s)(hex)"
        myItm.Switch = "wwn="
        myItm.DependencyPolicies = "initiator=^14~0,all^24~0,none^24~0"

        ' The text boxes exclude only each other. all and none appear in their DependencyPolicies
        ' with a different suffix from the one used between the checkboxes.
        myItm.ExclusiveList = "initiator=-"
        myItm.InputControlType = InputControlTypeEnum.TextBox

        myItm.IsRequired = True
        ' AutoQuote and ConcatenateTextValueToPrevText are set only on the two text entries.
        myItm.AutoQuote = True
        myItm.ConcatenateTextValueToPrevText = True

        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m
        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm

        K = K + 1

        myItm = InitializeMyCommandItem()
        m = m + 1
        myItm.Index = K
        myItm.DisplayName = " initiator  name(s)"
        myItm.Switch = "initiator="
        myItm.DependencyPolicies = "wwn=^14~0,all^24~0,none^24~0"

        myItm.ExclusiveList = "wwn=-"

        myItm.InputControlType = InputControlTypeEnum.TextBox

        myItm.IsRequired = True
        myItm.AutoQuote = True
        myItm.ConcatenateTextValueToPrevText = True

        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m
        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm


        K = K + 1
        myItm = InitializeMyCommandItem()
        m = m + 1
        myItm.Index = K
        myItm.DisplayName = "uninstall disk associated with LUN before masking"
        ' Unlike the other five entries, this one sets no IsRequired, DependencyPolicies or
        ' ExclusiveList.
        myItm.Switch = "uninstall"
        myItm.InputControlType = InputControlTypeEnum.CheckBox
        myItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        myItm.SyntaxPosition = m

        ReDim Preserve Itm.Item(K)
        Itm.Item(K) = myItm


        ' Count is set once, after the last append. K is 5 at this point, so Count is 6, which
        ' matches the length of the Item array.
        Itm.Count = K + 1

        InitializeDiskRAIDUnmaskData = Itm

    End Function

End Module
