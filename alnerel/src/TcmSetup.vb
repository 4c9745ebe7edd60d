' Builds the menu tree for the TCM client setup command: a top level with two choices, setup
' client and disable client, plus help, where each choice is backed by a leaf collection of
' checkbox and text options. Numbering follows the same scheme as the other command trees. The top
' level takes one slot on globalNextSyntaxPosition_ and resets the counter to it before each leaf
' initializer. Each leaf then advances the global counter once while numbering its own items in a
' local copy. Both leaves use the /c switch: as a fixed, pre-checked checkbox in one and as a
' required server-name field in the other.
Option Strict On
Option Explicit On
Option Compare Binary

Module TcmSetup
    Friend Function InitializeTcmSetupData() As MyCommandItemCollection
        InitializeTcmSetupData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTcmSetupData

            ' This is True at the top level and False in both leaves, and index -1 means no choice
            ' starts selected.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            element = -1

            globalNextSyntaxPosition_ += 1
            ' Both choices and the help entry take this one shared position.
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_

            'setup client
            element += 1
            ' The reset comes before each leaf initializer because each leaf raises the counter by
            ' one. With the counter at 20 on entry, the base is 21, and each leaf raises it to 22
            ' and numbers its first option 23.
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "setup client"
            ' The two choices here get an empty FullName and no Switch, while the TAPI subcommands
            ' set both.
            .Item(element).FullName = ""
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Index = element
            ' The leaf is built right here, so block order is also the order in which the counter
            ' is touched.
            .Item(element).SubCommandsCollection = TcmSetup_SetupClient.InitializeTcmSetupSetupClientData()

            'disable client
            element += 1
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "disable client"
            .Item(element).FullName = ""
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Index = element
            .Item(element).SubCommandsCollection = TcmSetup_DisableClient.InitializeTcmSetupDisableClientData()

            'Help item
            element += 1
            ' Nothing is built after this reset, so the counter stays at the base slot when the
            ' function returns.
            globalNextSyntaxPosition_ = myCurrentSyntaxPosit
            ReDim Preserve .Item(element)
            .Item(element).DisplayName = "Help"
            .Item(element).SyntaxPosition = myCurrentSyntaxPosit
            .Item(element).Switch = "/?"
            .Item(element).Index = element
            .Item(element).ExecuteOnDBLClick = True

            ' Three entries give Count 3.
            .Count = element + 1
        End With
    End Function
End Module

''' <summary>
''' Leaf for disable client: two optional checkboxes, a locked /c checkbox and help.
''' </summary>
Module TcmSetup_DisableClient
    Friend Function InitializeTcmSetupDisableClientData() As MyCommandItemCollection
        InitializeTcmSetupDisableClientData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTcmSetupDisableClientData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            ' The counter moves once, and the four items take positions base+1 to base+4 from the
            ' local copy, so a base of 22 gives 23 to 26.
            globalNextSyntaxPosition_ += 1
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'Suppress message boxes
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "suppress message boxes"
                .Switch = "/q"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'client setup
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "client setup"
                .Switch = "/c"
                .InputControlType = InputControlTypeEnum.CheckBox
                ' This option is required, starts checked both on the item and in the list view,
                ' and is marked read-only, unlike the other checkboxes in this leaf.
                .IsRequired = True
                .IsChecked = True
                .IsCheckedInListview = True
                .IsReadOnly = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            'clear remote server list
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "clear remote server list"
                .Switch = "/d"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            Dim helpItem As New MyCommandItem 'help item
            'initialize new item
            helpItem = New MyCommandItem
            element += 1
            myCurrentSyntaxPosit += 1
            With helpItem
                .Index = element
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            'add help item
            ReDim Preserve .Item(element)
            .Item(element) = helpItem

            ' Four items give Count 4.
            .Count = element + 1
        End With
    End Function
End Module

''' <summary>
''' Leaf for setup client: three optional checkboxes, a required server-name field under /c, then
''' help.
''' </summary>
Module TcmSetup_SetupClient
    Friend Function InitializeTcmSetupSetupClientData() As MyCommandItemCollection
        InitializeTcmSetupSetupClientData = New MyCommandItemCollection
        Dim element As Integer
        With InitializeTcmSetupSetupClientData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Initialize every element
            Dim item As New MyCommandItem
            element = -1
            globalNextSyntaxPosition_ += 1
            ' As in every leaf, only this one step lands on the global counter, and the five items
            ' below are numbered base+1 to base+5 locally.
            Dim myCurrentSyntaxPosit As Integer = globalNextSyntaxPosition_
            'disable automatic server discovery
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "disable automatic server discovery"
                .Switch = "/r"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            'Suppress message boxes
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "suppress message boxes"
                .Switch = "/q"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            'use connection- oriented callbacks
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "use connection- oriented callbacks"
                .Switch = "/x"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item

            'remote server name(s)
            item = InitializeMyCommandItem()
            element += 1
            myCurrentSyntaxPosit += 1
            With item
                .Index = element
                .DisplayName = "remote server name(s)"
                ' This uses the same /c switch as the fixed checkbox in the disable-client leaf,
                ' but here it takes text and is required. No AutoQuote or concatenation flag is
                ' set, unlike the TAPI name fields.
                .Switch = "/c"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            ReDim Preserve .Item(element)
            .Item(element) = item
            Dim helpItem As New MyCommandItem 'help item
            'initialize new item
            helpItem = New MyCommandItem
            element += 1
            myCurrentSyntaxPosit += 1
            With helpItem
                .Index = element
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = myCurrentSyntaxPosit
            End With
            'add help item
            ReDim Preserve .Item(element)
            .Item(element) = helpItem

            ' Five items give Count 5.
            .Count = element + 1
        End With
    End Function
End Module
