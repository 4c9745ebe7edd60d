' Builds the argument list for the volume job action, a leaf collection in which every item is
' kept as its own argument. Positions start after the action's slot 3: the shared volume name
' takes 4, then Day, Time Of Day, Which, the keep period, maximum size and maximum copies take 5
' through 10, and Help ends the list at 11. The four options after the volume name are flagged
' IsRequired, and the two size limits are not. The counter and the position are both increased
' before each item, so Index stays equal to the array slot.
Imports System.Drawing

Module RSS_Volume_Job
    Function InitializeRSSVolumeJobData() As MyCommandItemCollection
        Dim MyCommandItemCollection As New MyCommandItemCollection
        MyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollection.IsEndOfBranch = True
        MyCommandItemCollection.CurrentlySelectedItemIndex = -1
        Dim MyCommandItem As New MyCommandItem
        Dim cmdItemIndex As Integer = -1
        Dim cmdItemSyntaxPosition As Integer = 3

        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        ' The shared volume-name item arrives with its own Index and SyntaxPosition, and both are
        ' replaced here with index 0 and position 4.
        MyCommandItemCollection.Item(cmdItemIndex) = _RSS_VolumeName_Shared_Switch.InitializeRSSVolumeNameSharedSwitchData() : MyCommandItemCollection.Item(cmdItemIndex).Index = cmdItemIndex : MyCommandItemCollection.Item(cmdItemIndex).SyntaxPosition = cmdItemSyntaxPosition

        ' Each option starts from InitializeMyCommandItem, and only the fields set on the next
        ' line differ from what that call returns.
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Info is built by joining literal text with globalEnter1IfDayMN, so the hint depends on
        ' that global's value. The item is a radio list at index 1, position 5.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Day" : MyCommandItem.Switch = "/day:" : MyCommandItem.Info = "0=Sunday," & globalEnter1IfDayMN & "6=Saturday; 7=Everyday" : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeStruct.RadioButtonList : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Forbidden = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The time hint comes from globalEnter24HTime, and the value is typed into a TextBox at
        ' position 6.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Time Of Day" : MyCommandItem.Switch = "/time:" : MyCommandItem.Info = globalEnter24HTime : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeStruct.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Forbidden = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Info holds the comma-separated words clear and delete for this ComboBox at position 7.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Which" : MyCommandItem.Switch = "/which:" : MyCommandItem.Info = "clear,delete" : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeStruct.ComboBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Forbidden = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Unlike the three required options before it, this one has no Info text and is not marked
        ' Forbidden. It sits at position 8.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Shadow Copies Keep Period" : MyCommandItem.Switch = "/keep:" : MyCommandItem.IsRequired = True : MyCommandItem.InputControlType = InputControlTypeStruct.ComboBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem

        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Maximum Size and the next item are the only ones in this list marked Prepositive, and
        ' neither of them sets IsRequired.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Maximum Size" : MyCommandItem.Switch = "/maxsize:" : MyCommandItem.InputControlType = InputControlTypeStruct.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Prepositive = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' The hint comes from globalEnterNumber. This item sits at position 10.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Maximum Number Of Shadow Copies" : MyCommandItem.Switch = "/maxcopies:" : MyCommandItem.Info = globalEnterNumber : MyCommandItem.InputControlType = InputControlTypeStruct.TextBox : MyCommandItem.ConcatenateTextValueToPrevText = True : MyCommandItem.Prepositive = True : MyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        MyCommandItem = InitializeMyCommandItem()
        cmdItemIndex += 1
        cmdItemSyntaxPosition += 1
        ' Help closes the list at index 7, position 11, and like every Help item in these files it
        ' is set to run on double-click.
        MyCommandItem.Index = cmdItemIndex : MyCommandItem.DisplayName = "Help" : MyCommandItem.Switch = "/?" : MyCommandItem.ExecuteOnDBLClick = True : MyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_ : MyCommandItem.IsHelpItem = True : MyCommandItem.SyntaxPosition = cmdItemSyntaxPosition
        ReDim Preserve MyCommandItemCollection.Item(cmdItemIndex)
        MyCommandItemCollection.Item(cmdItemIndex) = MyCommandItem
    
        ' Eight items, so Count = 7 + 1 = 8.
        MyCommandItemCollection.Count = cmdItemIndex + 1

        Return MyCommandItemCollection
    End Function
End Module
