Option Strict On
Option Explicit On

Module Routing_IP_NAT_Set_Global
    ''' <summary>
    ''' Parameter list for global NAT settings. None of the three fields is required, so any subset
    ''' can be given.
    ''' </summary>
    Public Function InitializeNetshRoutingIPNATSetGlobalData() As MyCommandItemCollection
        ' The With block works on the function's own return value, so each assignment below fills
        ' in the collection that the function hands back when it reaches End Function.
        With InitializeNetshRoutingIPNATSetGlobalData
            ' Count 4 is the three setting fields plus Help, and it must stay one more than the
            ' ReDim upper bound of 3, or the last slot is either missing or never counted.
            .Count = 4
            ReDim .Item(3)
            ' With this False, every filled field in the list is taken, not just the selected one,
            ' which allows any mix of the three settings.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' A value of -1 means no item is selected when the list is first built.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Set Global"


            With .Item(0)
                .Index = 0
                .DisplayName = "TCP Timeout Minutes"
                .Switch = "tcptimeoutmins="

                ' The timeout is typed as free text in minutes. No range is enforced in this list.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Positions start at 7, as in the other NAT lists, and rise by one for each field
                ' in slot order.
                .SyntaxPosition = 7
            End With


            With .Item(1)
                .Index = 1
                .DisplayName = "UDP Timeout Minutes"
                .Switch = "udptimeoutmins="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Logging level"
                .Switch = "loglevel="

                ' The two timeout fields use a plain TextBox, but this field is a TextAndComboBox
                ' and gets its own list of level keywords.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True

                ' Four log levels, so Count 4 matches ReDim upper bound 3.
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                With .ComboBoxItems.Item(0)
                    .DisplayName = "None"
                    .Switch = "none"
                End With
                With .ComboBoxItems.Item(1)
                    .DisplayName = "Error"
                    .Switch = "error"
                End With
                With .ComboBoxItems.Item(2)
                    .DisplayName = "Warn"
                    .Switch = "warn"
                End With
                ' Info is the last level, in slot 3. Adding a level means raising both
                ' ComboBoxItems.Count and the ReDim bound together.
                With .ComboBoxItems.Item(3)
                    .DisplayName = "Info"
                    .Switch = "info"
                End With

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                ' ExecuteOnDBLClick is set only on the Help item. It is marked with IsHelpItem and
                ' has its own background color, apart from the field group color.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 10 follows the last field at 9.
                .SyntaxPosition = 10
            End With

        End With
    End Function
End Module
