Option Strict Off
Option Explicit On

Module ServiceController_Stop
''' <summary>
''' Builds seven entries at indexes 0 to 6 in this order: server name, service name, reason flag,
''' major reason, minor reason, comment and help. Moving a block changes the Index and
''' SyntaxPosition of every entry after it.
''' </summary>
Public Function InitializeServiceControllerStopData() As MyCommandItemCollection

    '   Initialize  structure used for performing required task of stopping a service on a server.
    
    Dim MyCommandItemCollection_ As MyCommandItemCollection    '   This variable of user-defined type MyCommandItemCollection will
                                                    '   be used for storing all the task specific syseten information.

    Dim MyCommandItem_ As MyCommandItem
    Dim currentItemIndex_ As Integer
    Dim nextItemSyntaxPos_ As Integer


    MyCommandItemCollection_.ExtractDataOfSelectedItemOnly = False
    MyCommandItemCollection_.IsEndOfBranch = True
    MyCommandItemCollection_.CurrentlySelectedItemIndex = -1

    ' Starts at -1 so that the first increment gives index 0, which is the slot the first ReDim
    ' creates.
    currentItemIndex_ = -1

    MyCommandItem_ = New MyCommandItem()

    '   Moves next syntax position back by 2 to remove specific values inserted for the previous task
    globalNextSyntaxPosition_ = globalNextSyntaxPosition_ - 2

    Dim i As Integer

    ' The global is lowered by 2 above and is never raised again in this function. Each call
    ' therefore leaves it 2 lower than before, so two calls move it back by 4.
    i = globalNextSyntaxPosition_    '   To Store the next syntax item position
    ' Worked example: with the global at 10 on entry, it becomes 8. Item 1 then gets 9, item 2
    ' gets 11, items 3 to 6 get 12 to 15, and Help gets 16.
    nextItemSyntaxPos_ = i

    'ITEM No. 1
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "Server Name"
    MyCommandItem_.SharedValuesGroupIndex = 57
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox  '   1 = Textbox
    MyCommandItem_.AutoQuote = True

    ' Server name is the only textbox that uses the group 2 colour and is not marked required. The
    ' other input items use group 1.
    MyCommandItem_.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    
    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ' ReDim Preserve grows the array to currentItemIndex_ + 1 slots and keeps the earlier entries.
    ' The new item is then stored in the last slot, so these two lines must stay in this order.
    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_
    ' This second increment leaves one syntax position unused between item 1 and item 2. Every
    ' later item goes up by one only.
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1
    'END OF ITEM No. 1
    '***********************************************************************************

    'ITEM No. 2
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "service name"
    MyCommandItem_.SharedValuesGroupIndex = 58
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox  '   1 = Textbox
    MyCommandItem_.IsRequired = True     '   This parameter value is required hence this field is made mandatory
    MyCommandItem_.AutoQuote = True

    MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_
    'END OF ITEM No. 2
    '***********************************************************************************

    'ITEM No. 3
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "reason flag"
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextAndComboBox  '   5 = Combo Box
    MyCommandItem_.IsRequired = True  '   This parameter value is required hence this field is made mandatory
    MyCommandItem_.AutoQuote = True

    'Feed Combo Box items
    Call IncrementComboIndex(True, True)
    ' Each combo list starts with a call using True, True. Every entry then takes its index from a
    ' call using False, False, so entries get their indexes in the order these lines run.
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Unplanned", "1", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Custom", "2", IncrementComboIndex(False, False))
    ' The values passed are 1, 2 and 4, not consecutive, so they do not follow the entry order and
    ' must be kept as written.
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Planned", "4", IncrementComboIndex(False, False))
   

    MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_

    'END OF ITEM No. 3
    '***********************************************************************************


    'ITEM No. 4
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "major reason"
    MyCommandItem_.Switch = ":"
    ' The text before ^ is the display name of item 3 exactly as written there, so renaming that
    ' field means changing this string too. Item 5 points at item 4 the same way, and item 6
    ' points at item 3.
    MyCommandItem_.DependencyPolicies = "reason flag^0~24"
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextAndComboBox  '   5 = Combo Box
    MyCommandItem_.IsRequired = True  '   This parameter value is required hence this field is made mandatory
    MyCommandItem_.AutoQuote = True

    '   Feed Combo Box items
    Call IncrementComboIndex(True, True)
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Other", "1", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Hardware", "2", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Operating System", "3", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Software", "4", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Application", "5", IncrementComboIndex(False, False))

    ' Items 4 and 5 both join their text and their ":" switch to the text before them. Items 1 to
    ' 3 and 6 do not set these flags.
    MyCommandItem_.ConcatenateTextValueToPrevText = True
    MyCommandItem_.ConcatenateSwitchToPrevText = True
    MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_

    'END OF ITEM No. 4
    '***********************************************************************************
    
    
    
    'ITEM No. 5
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1
    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "minor reason"
    MyCommandItem_.Switch = ":"
    MyCommandItem_.DependencyPolicies = "major reason^0~24"
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextAndComboBox  '   5 = Combo Box
    MyCommandItem_.IsRequired = True  '   This parameter value is required hence this field is made mandatory
    MyCommandItem_.AutoQuote = True


    '   Feed Combo Box items
    Call IncrementComboIndex(True, True)
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Other", "1", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Maintenance", "2", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Installation", "3", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Upgrade", "4", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Reconfiguration", "5", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Hung", "6", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Unstable", "7", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Disk", "8", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Network Card", "9", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, " Environment", "10", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Hardware Driver", "11", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Other Driver", "12", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Service Pack", "13", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Software Update", "14", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "1Security Fix", "15", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Security", "16", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Network Connectivity", "17", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "WMI", "18", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Service Pack Uninstall", "19", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Software Update Uninstall", "20", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "Security Fix Uninstall", "22", IncrementComboIndex(False, False))
    Call SetComboBoxData(MyCommandItem_.ComboBoxItems, "MMC", "23", IncrementComboIndex(False, False))
    MyCommandItem_.ConcatenateTextValueToPrevText = True
    MyCommandItem_.ConcatenateSwitchToPrevText = True
    MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_

    'END OF ITEM No. 5
    '***********************************************************************************

    'ITEM No. 6
    MyCommandItem_ = InitializeMyCommandItem()
    currentItemIndex_ = currentItemIndex_ + 1

    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItem_.Index = currentItemIndex_
    MyCommandItem_.DisplayName = "reason Comment"
    MyCommandItem_.DependencyPolicies = "reason flag^0~24"
    MyCommandItem_.InputControlType = InputControlTypeEnum.TextBox  '   1 = Textbox
    MyCommandItem_.AutoQuote = True
    MyCommandItem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    '   The order in which tis value is inserted in the items syntax decides the order in which all the values are retained
    '   in the server.
    MyCommandItem_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItem_

    'END OF ITEM 6
    '***********************************************************************************

    '	HELP
    Dim MyCommandItemHelp_ As MyCommandItem
    ' Built with New rather than InitializeMyCommandItem, so it skips whatever defaults that call
    ' supplies. Only the fields set below are filled.
    MyCommandItemHelp_ = New MyCommandItem()

    currentItemIndex_ = currentItemIndex_ + 1

    nextItemSyntaxPos_ = nextItemSyntaxPos_ + 1

    MyCommandItemHelp_.Index = currentItemIndex_
    MyCommandItemHelp_.DisplayName = "Help"
    MyCommandItemHelp_.ExecuteOnDBLClick = True

    MyCommandItemHelp_.PermanentBgColor = globalHelpItemBackgroundColoR_
    MyCommandItemHelp_.IsHelpItem = True
    MyCommandItemHelp_.SyntaxPosition = nextItemSyntaxPos_

    ReDim Preserve MyCommandItemCollection_.Item(currentItemIndex_)
    MyCommandItemCollection_.Item(currentItemIndex_) = MyCommandItemHelp_
    'END HELP
    '***********************************************************************************
    MyCommandItemCollection_.Count = currentItemIndex_ + 1
    ' Count was set from the last index, 6 + 1 = 7, which equals the length of the Item array.
    InitializeServiceControllerStopData = MyCommandItemCollection_

    'end of procedure
End Function
End Module
