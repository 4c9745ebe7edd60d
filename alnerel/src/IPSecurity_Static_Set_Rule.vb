''' <summary>
''' Builds the leaf collection for setting an IPSec rule: thirteen inputs and a Help entry, each
''' stored at the array slot given by its Index. Name and ID are tied together through their
''' DependencyPolicies and ExclusiveList strings. Policy is a separate required text field. The
''' rule's filter list, filter action, tunnel address, authentication values and two description
''' fields are auto-quoted text. Connection Type builds its own fixed three-choice list, while
''' Activate and Kerberos use the module-level yesNoCombO_ list. SyntaxPosition rises by one per
''' item from 7 to 20.
''' </summary>
Module IPSecurity_Static_Set_Rule
    Public Function InitializeNetshIPSecurityStaticSetRuleData() As MyCommandItemCollection

        Dim sRetVal As New MyCommandItemCollection
        ' Count 14 matches slots 0 to 13: thirteen inputs plus Help. Both numbers must move
        ' together.
        sRetVal.Count = 14
        ReDim sRetVal.Item(0 To 13)
        sRetVal.ExtractDataOfSelectedItemOnly = False
        ' Flagged as a leaf, with every item's data read rather than only the selected one.
        sRetVal.IsEndOfBranch = True
        sRetVal.CurrentlySelectedItemIndex = -1 'nontriggering value for combobox selection
        sRetVal.ParentName = "Netsh IPSecurity Static Set Rule"

        Dim ahelpitem As New MyCommandItem
        Dim ainputobject As MyCommandItem

        'Define Set Rule  parameters
        ainputobject = New MyCommandItem
        ainputobject.Index = 0
        ainputobject.DisplayName = "Name"
        ainputobject.Switch = "name="
        ' Here the partner of Name is id= rather than the guid= used by the filter action, filter
        ' list and policy collections. The ID item below mirrors this pairing.
        ainputobject.DependencyPolicies = "id=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.IsRequired = True
        ainputobject.ExclusiveList = "id=" & "-"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition follows Index order plus 7, from 7 here to 20 for Help. Inserting an item
        ' means renumbering every item after it.
        ainputobject.SyntaxPosition = 7
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 1
        ainputobject.DisplayName = "ID"
        ainputobject.Switch = "id="
        ' Points back at name= in both properties, so a renamed switch on either side has to be
        ' changed in both items.
        ainputobject.DependencyPolicies = "name=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ExclusiveList = "name=" & "-"
        ainputobject.IsRequired = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 8
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 2
        ainputobject.DisplayName = "Policy"
        ainputobject.Switch = "policy="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ' Policy is required and, unlike Name and ID, has no dependency or exclusive-list string
        ' attached.
        ainputobject.IsRequired = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 9
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 3
        ainputobject.DisplayName = "New Name"
        ainputobject.Switch = "newname="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 10
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 4
        ainputobject.DisplayName = "Description"
        ainputobject.Switch = "description="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 11
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 5
        ainputobject.DisplayName = "Filter List"
        ' Filter List and Filter Action are entered as auto-quoted text rather than chosen from
        ' the collections built by their own Set initializers.
        ainputobject.Switch = "filterlist="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 12
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 6
        ainputobject.DisplayName = "Filter Action"
        ainputobject.Switch = "filteraction="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 13
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 7
        ainputobject.DisplayName = "Tunnel Address"
        ' Tunnel Address is free auto-quoted text; no address format is checked here.
        ainputobject.Switch = "tunnel="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 14
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 8
        ainputobject.DisplayName = "Connection Type"
        ainputobject.Switch = "conntype="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Connection Type fills its own three entries. Count 3 must match the bounds 0 to 2, and
        ' Switch holds the lowercase token for each DisplayName.
        ReDim ainputobject.ComboBoxItems.Item(0 To 2)
        ainputobject.ComboBoxItems.Count = 3
        ainputobject.ComboBoxItems.Item(0).DisplayName = "LAN"
        ainputobject.ComboBoxItems.Item(0).Switch = "lan"
        ainputobject.ComboBoxItems.Item(1).DisplayName = "DialUp"
        ainputobject.ComboBoxItems.Item(1).Switch = "dialup"
        ainputobject.ComboBoxItems.Item(2).DisplayName = "All"
        ainputobject.ComboBoxItems.Item(2).Switch = "all"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 15
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 9
        ainputobject.DisplayName = "Activate"
        ainputobject.Switch = "activate="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Activate and the Kerberos item below take the shared yes/no list and, unlike the text
        ' fields, leave AutoQuote unset.
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 16
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 10
        ainputobject.DisplayName = "Provide Kerberos Authentication"
        ainputobject.Switch = "kerberos="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 17
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 11
        ainputobject.DisplayName = "Provide Authentication Using Preshared Key"
        ' The preshared key is typed as plain auto-quoted text, just like the other text fields.
        ainputobject.Switch = "psk="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 18
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 12
        ainputobject.DisplayName = "Provide Authentication Using Root Certificate"
        ' Root Certificate is likewise free auto-quoted text with no dependency on the Kerberos or
        ' preshared key items.
        ainputobject.Switch = "rootca="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 19
        sRetVal.Item(ainputobject.Index) = ainputobject

        ahelpitem = New MyCommandItem
        ' Help fills the final slot, Index 13, at SyntaxPosition 20, and runs on double-click.
        ahelpitem.Index = 13
        ahelpitem.DisplayName = "Help"
        ahelpitem.Switch = "?"
        ahelpitem.ExecuteOnDBLClick = True
        ahelpitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        ahelpitem.IsHelpItem = True
        ahelpitem.SyntaxPosition = 20
        sRetVal.Item(ahelpitem.Index) = ahelpitem

        Return sRetVal
    End Function
End Module
