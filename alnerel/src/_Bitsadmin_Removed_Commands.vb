' Defines BitsAdmin command items: three functions that fill fixed slots of the shared
' MyCommandItem.SharedItems table (job, raw return, no wrap), and a builder for the AddFile
' command. Each shared-switch function fills its slot only on its first call, guarded by a Static
' flag, and returns that slot's content on every call. InitializeBitsAdminAddFileData calls all
' three for its first three entries and renumbers their indexes. It then appends two required text
' boxes and sets Count.
Imports System.Drawing
#Region "Specific_Shared_Switches"

Module _BitsAdmin_Job_Shared_Switch
    Function InitializeBitsAdminJobSharedSwitchData() As MyCommandItem
        ' Static keeps the flag between calls, so the slot setup below runs once per program run
        ' and later calls go straight to the Return.
        Static blnFirstPass As Boolean = True
        ' Slot 31 of the shared table belongs to this item, and SharedValuesGroupIndex stores the
        ' same number.
        Const myConst_SharedItemsIndex As Integer = 31
        If blnFirstPass Then
            With MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
                .Index = Nothing
                .DisplayName = "Job"
                .SharedValuesGroupIndex = myConst_SharedItemsIndex
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                ' Job has no switch, only a value; the AddFile builder replaces this position 3
                ' with its own counter.
                .SyntaxPosition = 3
                ' The flag is cleared inside the block, after the fields above are set.
                blnFirstPass = False
            End With
        End If
        Return MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
    End Function
End Module

Module _BitsAdmin_NoWrap_Shared_Switch
    Function InitializeBitsAdminNoWrapSharedSwitchData() As MyCommandItem
        Static blnFirstPass As Boolean = True
        ' The no-wrap item uses slot 33 and raw return uses slot 32, so slot numbers do not follow
        ' module order.
        Const myConst_SharedItemsIndex As Integer = 33
        If blnFirstPass Then
            With MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
                .Index = Nothing
                .DisplayName = "No Wrap"
                .Switch = "/nowrap"
                .SharedValuesGroupIndex = myConst_SharedItemsIndex
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 3
                blnFirstPass = False
            End With
        End If
        Return MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
    End Function
End Module


Module _BitsAdmin_RawReturn_Shared_Switch
    Function InitializeBitsAdminRawReturnSharedSwitchData() As MyCommandItem
        Static blnFirstPass As Boolean = True
        Const myConst_SharedItemsIndex As Integer = 32
        If blnFirstPass Then
            With MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
                .Index = Nothing
                .DisplayName = "Raw Return"
                .Switch = "/rawreturn"
                .SharedValuesGroupIndex = myConst_SharedItemsIndex
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = 2
                blnFirstPass = False
            End With
        End If
        Return MyCommandItem.SharedItems.Item(myConst_SharedItemsIndex)
    End Function
End Module


#End Region

Module BitsAdmin_AddFile

    Function InitializeBitsAdminAddFileData() As MyCommandItemCollection
        With InitializeBitsAdminAddFileData

            Dim oT As MyCommandItem

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer = -1
            ' Positions for this command's own items count up from 4. The raw-return and no-wrap
            ' items keep their shared positions 2 and 3, because the counter is not applied to
            ' them.
            Dim myConst_SyntaxPositionValue As Integer = 4

            i += 1
            ReDim Preserve .Item(i)
            .Item(i) = InitializeBitsAdminRawReturnSharedSwitchData()
            ' Index is set to the item's position in this collection, since the shared setup
            ' leaves it as Nothing.
            .Item(i).Index = i
            i += 1
            ReDim Preserve .Item(i)
            .Item(i) = InitializeBitsAdminNoWrapSharedSwitchData()
            .Item(i).Index = i
            i += 1
            ' Only the job item takes the counter: the counter goes from 4 to 5, and 5 replaces
            ' the shared position 3, placing the job value after the two flags.
            myConst_SyntaxPositionValue += 1
            ReDim Preserve .Item(i)
            .Item(i) = InitializeBitsAdminJobSharedSwitchData()
            .Item(i).Index = i
            .Item(i).SyntaxPosition = myConst_SyntaxPositionValue

            ' Remote URL and Local Name follow with indexes 3 and 4 and positions 6 and 7. Neither
            ' has a switch, so both are plain values.
            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Remote URL"
            oT.IsRequired = True
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oT

            oT = InitializeMyCommandItem()
            i += 1
            myConst_SyntaxPositionValue += 1
            oT.Index = i
            oT.DisplayName = "Local Name"
            oT.IsRequired = True
            oT.InputControlType = InputControlTypeEnum.TextBox
            oT.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            oT.SyntaxPosition = myConst_SyntaxPositionValue
            ReDim Preserve .Item(i)
            .Item(i) = oT


            ' Five items, at indexes 0 to 4, give a Count of 5.
            .Count = i + 1

        End With
    End Function

End Module
