' Builds the leaf parameter level for IPv6 set prefix: a required prefix text box, an optional
' lifetime text box and help. Each entry is built in tmpItem, then stored after growing the array
' with ReDim Preserve. Positions come from globalNextSyntaxPosition_: the counter is advanced by
' one, and the three entries take the next three numbers. Entering with the counter at 5 gives 6
' in the counter and positions 7, 8 and 9.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPv6_Set_Prefix


    Public Function InitializeNetshRemoteAccessIPv6SetPrefixData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPv6SetPrefixData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim tmpItem As New MyCommandItem
            Dim i As Integer
            Dim tmpSyntaxPosition As Integer

            ' -1 so the first increment gives index 0.
            i = -1

            ' Only this single increment is written back to globalNextSyntaxPosition_. The later
            ' increments stay in tmpSyntaxPosition.
            globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
            tmpSyntaxPosition = globalNextSyntaxPosition_

            '         prefix <prefix> [lifetime = <lifetime>]
            ReDim Preserve .Item(i)

            tmpItem = InitializeMyCommandItem
            i = i + 1
            ' Incrementing before use puts the first entry one past the counter, e.g. counter 6
            ' gives position 7.
            tmpSyntaxPosition = tmpSyntaxPosition + 1

            tmpItem.Index = i
            tmpItem.DisplayName = "Prefix"
            tmpItem.Switch = "prefix="
            tmpItem.InputControlType = InputControlTypeEnum.TextBox

            tmpItem.IsRequired = True
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = tmpSyntaxPosition
            ' Grows the array to hold index i and keeps earlier entries, then the built item is
            ' stored.
            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            ' Assigning a new instance before filling the next entry means later assignments go to
            ' that instance and not to the entry already stored in Item(i).
            tmpItem = New MyCommandItem
            tmpItem = InitializeMyCommandItem
            i = i + 1
            tmpSyntaxPosition = tmpSyntaxPosition + 1

            tmpItem.Index = i
            tmpItem.DisplayName = "Lifetime"
            ' This switch begins with a space, unlike prefix=, which separates it from text that
            ' comes before it.
            tmpItem.Switch = " lifetime="
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            ' Lifetime is the one optional value in this level, matching the brackets in the
            ' syntax.
            tmpItem.IsRequired = False
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = tmpSyntaxPosition

            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            tmpItem = New MyCommandItem


            i = i + 1
            tmpSyntaxPosition = tmpSyntaxPosition + 1

            tmpItem.Index = i
            tmpItem.DisplayName = "Help"
            tmpItem.Switch = "?"
            ' Help here uses ? rather than the /? used by the fixed-position leaf levels.
            tmpItem.ExecuteOnDBLClick = True
            tmpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItem.IsHelpItem = True
            tmpItem.SyntaxPosition = tmpSyntaxPosition
            ReDim Preserve .Item(i)
            .Item(i) = tmpItem

            ' i ends at 2, so Count is 3.
            .Count = i + 1
        End With
    End Function
End Module
