''' <summary>
''' Returns the shared 'Target Server' entry kept at slot 22 of MyCommandItem.SharedItems, setting
''' its fields only on the first call. The nltest collection builders take their server parameter
''' from here, then assign their own Index and SyntaxPosition. The Switch '/server:' is set once
''' here, so no caller repeats it.
''' </summary>
Module _NLTest_server_Shared_Switch
    Public Function InitializeNLTestServerSharedSwitchData() As MyCommandItem
        ' Static keeps the flag across calls, so the fields below are written once per run and
        ' every later call just returns slot 22.
        Static Is_First_Time_Populating_Values_For_NLTest_server_Shared_Switch As Boolean = True
        ' Slot 22 is fixed and SharedValuesGroupIndex is set to the same number. The domain entry
        ' uses slot 23, so the two never overlap.
        Dim iCounter As Integer = 22
        If (Is_First_Time_Populating_Values_For_NLTest_server_Shared_Switch = True) Then
            ' Index 0 and SyntaxPosition 2 are only defaults, because each caller overwrites both
            ' with its own values.
            MyCommandItem.SharedItems.Item(iCounter).Index = 0
            MyCommandItem.SharedItems.Item(iCounter).DisplayName = "Target Server"
            MyCommandItem.SharedItems.Item(iCounter).Switch = "/server:"
            MyCommandItem.SharedItems.Item(iCounter).SharedValuesGroupIndex = iCounter
            MyCommandItem.SharedItems.Item(iCounter).InputControlType = Declarations.InputControlTypeEnum.TextBox ' comboBoxes are visually enabled/disabled the same way as textboxes 
            MyCommandItem.SharedItems.Item(iCounter).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(iCounter).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(iCounter).SyntaxPosition = 2
            '-----------------------------------------------------------------------------------------------------------------------------------------
            Is_First_Time_Populating_Values_For_NLTest_server_Shared_Switch = False
        End If

        Return MyCommandItem.SharedItems.Item(iCounter)
    End Function
End Module
