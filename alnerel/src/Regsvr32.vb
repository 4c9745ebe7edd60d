' Builds the parameter list for the regsvr32 command: three switch checkboxes (/u, /s, /n), a
' combined text-and-checkbox /i entry, a required DLL file chosen through a file-open dialog, and
' Help. The collection is marked as an end of branch. It advances the shared
' globalNextSyntaxPosition_ by one and numbers its six items from a local copy, so SyntaxPosition
' follows array order. Each item is built in a working variable, the array is grown with ReDim
' Preserve, and the item is stored in the new slot.
Option Strict On
Option Explicit On


Module Regsvr32
    Public Function InitializeRegsvr32Data() As MyCommandItemCollection
        Dim TempMyCommandItemCollection As New MyCommandItemCollection
        TempMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        TempMyCommandItemCollection.IsEndOfBranch = True
        TempMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim TempMyCommandItem As New MyCommandItem
        Dim CurrentIndex_ As Int32 = -1

        ' Entering with the counter at G leaves it at G + 1; /u, /s, /n, /i, the DLL name and Help
        ' get G + 2 through G + 7.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim CurrentSyntaxPosition_ = globalNextSyntaxPosition_

        ' Each item starts from InitializeMyCommandItem's return value rather than the previous
        ' item's settings.
        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "unregister server"
        TempMyCommandItem.Switch = "/u"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "do not show message boxes"
        TempMyCommandItem.Switch = "/s"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "do not call DLL register server"
        TempMyCommandItem.Switch = "/n"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem

        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "call DLL install"
        TempMyCommandItem.Switch = "/i"
        ' TextboxOnlySwitch ':' is a separate string from the /i switch, set together with the
        ' TextAndCheckBox control type below.
        TempMyCommandItem.TextboxOnlySwitch = ":"
        ' This policy names its target by the switch text /n rather than by a GUID as the reg
        ' builders do, so the /n item's Switch and this string must change together.
        TempMyCommandItem.DependencyPolicies = "/n^3~4"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
        TempMyCommandItem.AutoQuote = True
        TempMyCommandItem.ConcatenateTextValueToPrevText = True
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        TempMyCommandItem = InitializeMyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem.Index = CurrentIndex_
        TempMyCommandItem.DisplayName = "DLL name"
        TempMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' The DLL name is the only item marked IsRequired in this list.
        TempMyCommandItem.IsRequired = True
        TempMyCommandItem.AutoQuote = True
        ' Standard .NET dialog filter form description|pattern, limiting the browse dialog to
        ' *.dll files.
        TempMyCommandItem.FileFilterString = "Dynamic Link Library files (*.dll)|*.dll"
        TempMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempMyCommandItem.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem


        ' Declared plainly, not from InitializeMyCommandItem; only the fields set below are given
        ' values here.
        Dim TempMyCommandItem_ As MyCommandItem
        CurrentIndex_ += 1
        CurrentSyntaxPosition_ += 1
        TempMyCommandItem_.Index = CurrentIndex_
        TempMyCommandItem_.DisplayName = "Help"
        TempMyCommandItem_.ExecuteOnDBLClick = True
        TempMyCommandItem_.PermanentBgColor = globalHelpItemBackgroundColoR_
        TempMyCommandItem_.IsHelpItem = True
        TempMyCommandItem_.SyntaxPosition = CurrentSyntaxPosition_
        ReDim Preserve TempMyCommandItemCollection.Item(CurrentIndex_)
        TempMyCommandItemCollection.Item(CurrentIndex_) = TempMyCommandItem_
        ' Count is last slot + 1 = 6; an item appended after this line would fall outside Count.
        TempMyCommandItemCollection.Count = CurrentIndex_ + 1

        Return TempMyCommandItemCollection
    End Function
End Module
