''' <summary>
''' Builds the leaf collection for setting the IPSec policy store: a required Location choice, a
''' Domain text field and a Help entry. Location fills its own three-entry combo list. Domain's
''' DependencyPolicies string names the location=domain value, making it the only dependency in
''' these Set collections keyed to a particular choice of another item. Items are stored at the slot
''' given by their Index, with SyntaxPosition running from 7 to 9.
''' </summary>
Module IPSecurity_Static_Set_Store
    Public Function InitializeNetshIPSecurityStaticSetStoreData() As MyCommandItemCollection

        Dim sRetVal As New MyCommandItemCollection
        ' Count 3 matches slots 0 to 2: Location, Domain and Help.
        sRetVal.Count = 3
        ReDim sRetVal.Item(0 To 2)
        sRetVal.ExtractDataOfSelectedItemOnly = False
        ' Flagged as a leaf, with data read from all three items.
        sRetVal.IsEndOfBranch = True
        sRetVal.CurrentlySelectedItemIndex = -1 'nontriggering value for combobox selection
        sRetVal.ParentName = "Netsh IPSecurity Static Set Store"

        Dim ainputobject As MyCommandItem

        'Define Store parameters
        ainputobject = New MyCommandItem
        ainputobject.Index = 0
        ainputobject.DisplayName = "Location"
        ainputobject.Switch = "location="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.IsRequired = True
        ' The list has three entries, so Count 3 and the bounds 0 to 2 must change together. Each
        ' Switch is the lowercase form of its DisplayName.
        ReDim ainputobject.ComboBoxItems.Item(0 To 2)
        ainputobject.ComboBoxItems.Count = 3
        ainputobject.ComboBoxItems.Item(0).DisplayName = "Local"
        ainputobject.ComboBoxItems.Item(0).Switch = "local"
        ainputobject.ComboBoxItems.Item(1).DisplayName = "Persistent"
        ainputobject.ComboBoxItems.Item(1).Switch = "persistent"
        ainputobject.ComboBoxItems.Item(2).DisplayName = "Domain"
        ainputobject.ComboBoxItems.Item(2).Switch = "domain"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 7
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 1
        ainputobject.DisplayName = "Domain"
        ainputobject.Switch = "domain="
        ' The dependency names both the location= switch and its domain value. Changing either
        ' Location's switch or its "domain" list token means updating this string.
        ainputobject.DependencyPolicies = "location=domain^14~24"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 8
        sRetVal.Item(ainputobject.Index) = ainputobject

        ' Help reuses the ainputobject variable instead of a separate help item, but is built as a
        ' fresh New like the others.
        ainputobject = New MyCommandItem
        ainputobject.Index = 2
        ainputobject.DisplayName = "Help"
        ainputobject.Switch = "?"
        ainputobject.ExecuteOnDBLClick = True
        ainputobject.PermanentBgColor = globalHelpItemBackgroundColoR_
        ainputobject.IsHelpItem = True
        ainputobject.SyntaxPosition = 9
        sRetVal.Item(ainputobject.Index) = ainputobject

        Return sRetVal

    End Function
End Module
