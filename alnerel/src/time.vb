''' <summary>
''' Builds the option list for the Time tool anew on each call: a new-time text box, a display-only
''' check box and a help entry, added one slot at a time. Its syntax positions come from the shared
''' counter globalNextSyntaxPosition_, which it advances by one on entry, so the caller's resets and
''' call order decide where these options sit.
''' </summary>
Module Time
    Public Function InitializeTimeData() As MyCommandItemCollection
        Dim TimeData_ As MyCommandItemCollection : TimeData_ = Nothing
        With TimeData_
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            '-----------------------------------------------item new time
            Dim MyCommandItem_object As MyCommandItem : MyCommandItem_object = Nothing : Dim item_index As Integer = -1 : globalNextSyntaxPosition_ += 1 : Dim syntax_pos As Integer = globalNextSyntaxPosition_
            MyCommandItem_object = InitializeMyCommandItem() : item_index += 1 : syntax_pos += 1
            With MyCommandItem_object
                .Index = item_index
                .DisplayName = "new time"
                ' The two option entries name each other in ExclusiveList. This one names the
                ' other by its /t switch, and the other names this one by display name, since this
                ' entry has no Switch.
                .ExclusiveList = "/t-"
                .InputControlType = alnerel.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntax_pos
            End With
            ' ReDim Preserve grows the array by one slot and keeps the entries already stored.
            ReDim Preserve .Item(item_index)
            .Item(item_index) = MyCommandItem_object


            '-----------------------------------------------item display only
            MyCommandItem_object = InitializeMyCommandItem() : item_index += 1 : syntax_pos += 1
            With MyCommandItem_object
                .Index = item_index
                .DisplayName = "display current time only"
                .Switch = "/t"
                .ExclusiveList = "-new time-"
                .InputControlType = alnerel.InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = syntax_pos
            End With
            ReDim Preserve .Item(item_index)
            .Item(item_index) = MyCommandItem_object

            '----------------------------------------------help
            Dim MyCommandItem_Previous_Help As MyCommandItem : MyCommandItem_Previous_Help = Nothing : item_index += 1 : syntax_pos += 1
            With MyCommandItem_Previous_Help
                .Index = item_index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntax_pos
            End With
            ReDim Preserve .Item(item_index)
            .Item(item_index) = MyCommandItem_Previous_Help

            ' Count is set once at the end from the last index, 2 here, giving 3.
            .Count = item_index + 1
        End With
        InitializeTimeData = TimeData_
    End Function
End Module
