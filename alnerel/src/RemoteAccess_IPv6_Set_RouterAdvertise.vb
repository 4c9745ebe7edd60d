' Builds the leaf parameter level for IPv6 set routeradvertise: a required mode combo box with
' Enable and Disable, plus help. It fills the combo list through IncrementComboIndex and
' SetComboBoxData instead of sizing and filling the array directly. Positions come from
' globalNextSyntaxPosition_, which is advanced by one, e.g. counter 5 becomes 6 and the entries
' get 7 and 8.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPv6_Set_RouterAdvertise
    Public Function InitializeNetshRemoteAccessIPv6SetRouterAdvertiseData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPv6SetRouterAdvertiseData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim tmpItem As New MyCommandItem
            Dim i As Integer
            Dim tmpSyntaxPosition As Integer

            i = -1

            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
            ' Only this increment reaches the shared counter. The per-entry increments below stay
            ' local.
            tmpSyntaxPosition = globalNextSyntaxPosition_

            '     routeradvertise {enable | disable}

            tmpItem = InitializeMyCommandItem
            i = i + 1
            ' Incremented before use, so mode sits one past the counter.
            tmpSyntaxPosition = tmpSyntaxPosition + 1

            tmpItem.Index = i
            tmpItem.DisplayName = "Mode"
            tmpItem.Switch = "mode="
            tmpItem.InputControlType = InputControlTypeEnum.ComboBox
            tmpItem.IsRequired = True

            ' Called once with both arguments True before any choice is added.
            IncrementComboIndex(True, True)

            ' Each SetComboBoxData call takes its index argument from a further
            ' IncrementComboIndex call.
            SetComboBoxData(tmpItem.ComboBoxItems, "Enable", "enable", IncrementComboIndex)
            SetComboBoxData(tmpItem.ComboBoxItems, "Disable", "disable", IncrementComboIndex)

            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            ' A new instance, so the help fields are not written into the mode entry already
            ' stored.
            tmpItem = New MyCommandItem

            i = i + 1
            tmpSyntaxPosition = tmpSyntaxPosition + 1

            tmpItem.Index = i
            tmpItem.DisplayName = "Help"
            tmpItem.Switch = "?"
            tmpItem.ExecuteOnDBLClick = True
            tmpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItem.IsHelpItem = True
            tmpItem.SyntaxPosition = tmpSyntaxPosition
            'continue the ipV6 routeradvertise code
            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            ' i ends at 1, so Count is 2.
            .Count = i + 1


        End With
    End Function

End Module
