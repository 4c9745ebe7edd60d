''' <summary>
''' Builds the option list for a battery alarm command: one required alarm level choice, seven dash
''' switches and a help entry, each stored as a MyCommandItem. The single function keeps two running
''' values. Counter supplies each item's array slot and Index, and SyntaxPosition sets the item's
''' place in the produced syntax. Count is set from Counter once all items are added. Each combo
''' list pairs a DisplayName that the user sees with the Switch text that goes into the command.
''' Three lists are built here, and four items reuse the shared on/off list from Declarations.
''' </summary>
Module PowerConfig_BatteryAlarm
    ''' <summary>
    ''' Builds the battery alarm option list. SyntaxPosition starts at 3 and is incremented before
    ''' each use, so the items get positions 4 to 11. Counter ends at 8, which gives a Count of 9.
    ''' </summary>
    Function InitializePowerConfigBatteryAlarmData() As MyCommandItemCollection
        ' The function's name acts as its result variable. The With block below fills that
        ' variable in place, and its state at End Function is what the caller receives.
        InitializePowerConfigBatteryAlarmData = Nothing
        With InitializePowerConfigBatteryAlarmData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item is selected at the start, because real indices begin at 0.
            .CurrentlySelectedItemIndex = -1
            Dim NewItem As New MyCommandItem
            ' Counter starts at -1 so that the first increment gives slot and Index 0. After the
            ' ninth item, Help, it is 8.
            Dim Counter As Integer = -1
            ' Each item increments this before using it, so the level item gets 4. Changing the
            ' start shifts every position except Help, whose 2 is fixed.
            Dim SyntaxPosition As Integer = 3
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            ' Incrementing before the assignment gives this item 4, Activate 5 and Alarm Action,
            ' the sixth item, 9.
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Battery Alarm Level"
            ' Required. Every other option depends on it through its DisplayName "Battery Alarm
            ' Level", so renaming it means updating all seven DependencyPolicies strings below.
            NewItem.IsRequired = True
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Count 2 matches ReDim Item(1). Both must change together when a level is added.
            NewItem.ComboBoxItems.Count = 2
            ' ReDim without Preserve discards any earlier entries. Only Item(0) and Item(1) exist
            ' afterwards, and both are set on the lines that follow.
            ReDim NewItem.ComboBoxItems.Item(1)
            NewItem.ComboBoxItems.Item(0).DisplayName = "Low"
            ' Switch holds the literal word written into the command, here "low", while
            ' DisplayName is only the text shown in the list.
            NewItem.ComboBoxItems.Item(0).Switch = "low"
            NewItem.ComboBoxItems.Item(1).DisplayName = "Critical"
            NewItem.ComboBoxItems.Item(1).Switch = "critical"
            NewItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ' ReDim Preserve grows the array to upper bound Counter and keeps the items already
            ' stored. On the first pass it creates a one-element array, and each later pass adds
            ' one slot.
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Activate"
            ' Activate defines its own two-entry list, showing Yes/No with switches on/off. It
            ' does not use Declarations.onOffCombO_.
            NewItem.Switch = "-activate"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            NewItem.ComboBoxItems.Count = 2
            ReDim NewItem.ComboBoxItems.Item(1)
            NewItem.ComboBoxItems.Item(0).DisplayName = "Yes"
            ' The list shows Yes and No but writes on and off. Code that reads the chosen value
            ' gets the Switch word, not the displayed text.
            NewItem.ComboBoxItems.Item(0).Switch = "on"
            NewItem.ComboBoxItems.Item(1).DisplayName = "No"
            NewItem.ComboBoxItems.Item(1).Switch = "off"
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Level Threshold Percentage"
            ' Apart from Help, this is the only item with no combo list, so the percentage after
            ' -level is typed freely into the text box.
            NewItem.Switch = "-level"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            ' InputControlType 5 goes with every item that has ComboBoxItems. Type 1 is used for
            ' free input such as this percentage.
            NewItem.InputControlType = InputControlTypeEnum.TextBox
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Text Notification"
            NewItem.Switch = "-text"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            ' Uses the shared on/off list from Declarations. Audible Notification, Force Standby
            ' Or Shutdown and Run Program use the same list.
            NewItem.ComboBoxItems = Declarations.onOffCombO_
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Audible Notification"
            NewItem.Switch = "-sound"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            NewItem.ComboBoxItems = Declarations.onOffCombO_
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Alarm Action"
            ' The value picked from the four-entry list below follows -action, for example
            ' "-action hibernate" when Hibernate is chosen.
            NewItem.Switch = "-action"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Count 4 matches ReDim Item(3). Add a new action to both.
            NewItem.ComboBoxItems.Count = 4
            ReDim NewItem.ComboBoxItems.Item(3)
            NewItem.ComboBoxItems.Item(0).DisplayName = "None"
            NewItem.ComboBoxItems.Item(0).Switch = "none"
            NewItem.ComboBoxItems.Item(1).DisplayName = "Hibernate"
            NewItem.ComboBoxItems.Item(1).Switch = "hibernate"
            NewItem.ComboBoxItems.Item(2).DisplayName = "Shutdown"
            NewItem.ComboBoxItems.Item(2).Switch = "shutdown"
            NewItem.ComboBoxItems.Item(3).DisplayName = "Standby"
            NewItem.ComboBoxItems.Item(3).Switch = "standby"
            ' In this list only Alarm Action sets ForceTextValueColorToSwitchColor. The on/off
            ' options and Activate leave it unset.
            NewItem.ForceTextValueColorToSwitchColor = True
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Force Standby Or Shutdown"
            NewItem.Switch = "-forceaction"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            ' Force Standby Or Shutdown takes its on/off values from the same Declarations list as
            ' Text Notification, so it has no entries of its own to keep in step.
            NewItem.ComboBoxItems = Declarations.onOffCombO_
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = Functions.InitializeMyCommandItem()
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Run Program"
            NewItem.Switch = "-program"
            NewItem.DependencyPolicies = "Battery Alarm Level^14~24"
            NewItem.ComboBoxItems = Declarations.onOffCombO_
            NewItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            NewItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            NewItem.SyntaxPosition = SyntaxPosition
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            NewItem = New MyCommandItem
            ' Help still advances Counter, so it occupies slot 8, and the final Count comes out as
            ' 9.
            Counter += 1
            SyntaxPosition += 1
            NewItem.Index = Counter
            NewItem.DisplayName = "Help"
            ' Help uses the slash form /?, while every option above uses a leading dash.
            NewItem.Switch = "/?"
            ' ExecuteOnDBLClick is set only on Help in this list, so a double click on it runs the
            ' command straight away.
            NewItem.ExecuteOnDBLClick = True
            NewItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            NewItem.IsHelpItem = True
            ' Help replaces the running position, which would be 12 here, with a fixed 2.
            NewItem.SyntaxPosition = 2
            ReDim Preserve .Item(Counter)
            .Item(Counter) = NewItem
            '''''''''''''''''''''''''''''''''''''''''''
            .Count = Counter + 1
        End With
    End Function
End Module
