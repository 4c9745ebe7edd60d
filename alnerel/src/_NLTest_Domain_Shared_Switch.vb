''' <summary>
''' Returns the shared 'Domain Name' entry kept at slot 23 of MyCommandItem.SharedItems, filling in
''' its fields only on the first call. The nltest DC and BDC builders take their domain parameter
''' from here. Because this entry has no Switch, each caller sets the operation switch, such as
''' '/dclist:', on its own copy.
''' </summary>
Module _NLTest_Domain_Shared_Switch
    Public Function InitializeNLTestDomainSharedSwitchData() As MyCommandItem
        ' Static keeps this flag for the life of the run, so later calls skip the setup and return
        ' slot 23 as it stands.
        Static Is_First_Time_Populating_Values_For_NLTest_Domain_Shared_Switch As Boolean = True
        ' Slot 23 is fixed, and SharedValuesGroupIndex repeats the same number. SharedItems must
        ' already hold an entry at this index.
        Dim iCounter As Integer = 23
        If (Is_First_Time_Populating_Values_For_NLTest_Domain_Shared_Switch = True) Then
            MyCommandItem.SharedItems.Item(iCounter).Index = 0
            MyCommandItem.SharedItems.Item(iCounter).DisplayName = "Domain Name"
            MyCommandItem.SharedItems.Item(iCounter).SharedValuesGroupIndex = iCounter
            MyCommandItem.SharedItems.Item(iCounter).InputControlType = Declarations.InputControlTypeEnum.TextBox ' comboBoxes are visually enabled/disabled the same way as textboxes 
            ' Unlike the server entry, this one is required.
            MyCommandItem.SharedItems.Item(iCounter).IsRequired = True
            MyCommandItem.SharedItems.Item(iCounter).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(iCounter).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(iCounter).SyntaxPosition = 2
            '-----------------------------------------------------------------------------------------------------------------------------------------
            Is_First_Time_Populating_Values_For_NLTest_Domain_Shared_Switch = False
        End If

        Return MyCommandItem.SharedItems.Item(iCounter)
    End Function
End Module
