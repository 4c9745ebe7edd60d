''' <summary>
''' Builds the leaf collection for setting an IPSec policy: eleven inputs and a Help entry, returned
''' as a MyCommandItemCollection. Each item is stored at the slot named by its own Index. Name and
''' GUID are tied together through their DependencyPolicies and ExclusiveList strings. The remaining
''' items are auto-quoted text fields, such as lifetimes, intervals, GPO name and security methods,
''' or combo boxes fed by the module-level yesNoCombO_ list. Only Name and GUID are marked required
''' here.
''' </summary>
Module IPSecurity_Static_Set_Policy
    Public Function InitializeNetshIPSecurityStaticSetPolicyData() As MyCommandItemCollection

        Dim sRetVal As New MyCommandItemCollection
        ' Count 13 matches slots 0 to 12: twelve input items plus Help. Adding or removing a
        ' parameter means changing both numbers.
        sRetVal.Count = 13
        ReDim sRetVal.Item(0 To 12)
        sRetVal.ExtractDataOfSelectedItemOnly = False
        ' Marks a leaf with data taken from every item, the same flags used by the other Set leaf
        ' collections.
        sRetVal.IsEndOfBranch = True
        sRetVal.CurrentlySelectedItemIndex = -1 'nontriggering value for combobox selection
        sRetVal.ParentName = "Netsh IPSecurity Static Set Policy"

        Dim ahelpitem As New MyCommandItem
        Dim ainputobject As MyCommandItem

        'Define basic Policy parameters
        ainputobject = New MyCommandItem
        ainputobject.Index = 0
        ainputobject.DisplayName = "Name"
        ainputobject.Switch = "name="
        ' Name and GUID name each other in both DependencyPolicies and ExclusiveList, so renaming
        ' either switch requires editing the other item too.
        ainputobject.DependencyPolicies = "guid=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ExclusiveList = "guid=" & "-"
        ainputobject.IsRequired = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 7
        ' Storing by Index means an item whose Index repeats an earlier one silently replaces it.
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 1
        ainputobject.DisplayName = "GUID"
        ainputobject.Switch = "guid="
        ainputobject.DependencyPolicies = "name=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.IsRequired = True
        ainputobject.ExclusiveList = "name=" & "-"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 7
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 2
        ainputobject.DisplayName = "New Name"
        ainputobject.Switch = "newname="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' From New Name onward, SyntaxPosition climbs by one per item up to 18 for Help. Inserting
        ' an item means renumbering those after it.
        ainputobject.SyntaxPosition = 8
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 3
        ainputobject.DisplayName = "Description"
        ainputobject.Switch = "description="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 9
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 4
        ainputobject.DisplayName = "MM Perfect Forward Secrecy"
        ainputobject.Switch = "mmpfs="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.AutoQuote = True
        ' Takes the shared yesNoCombO_ list rather than building a list of its own.
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 10
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 5
        ainputobject.DisplayName = "Quick Modes Per Main Mode"
        ainputobject.Switch = "qmpermm="
        ' The per-main-mode count is typed as auto-quoted free text; nothing here restricts it to
        ' digits.
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 11
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 6
        ' The minutes unit appears only in DisplayName. The mmlifetime= switch carries the bare
        ' typed value.
        ainputobject.DisplayName = "MM Life Time (Minutes)"
        ainputobject.Switch = "mmlifetime="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 12
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 7
        ainputobject.DisplayName = "Activate Default Rule"
        ainputobject.Switch = "activatedefaultrule="
        ' Activate Default Rule uses the yes/no list but, unlike MM Perfect Forward Secrecy and
        ' Assign, leaves AutoQuote unset.
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 13
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 8
        ainputobject.DisplayName = "Polling Interval (Minutes)"
        ' Like MM Life Time, the unit is only in the label. The value is typed free text with
        ' AutoQuote.
        ainputobject.Switch = "pollinginterval="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 14
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 9
        ainputobject.DisplayName = "Assign"
        ainputobject.Switch = "assign="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.AutoQuote = True
        ' Assign uses the same yes/no list and sets AutoQuote, as mmpfs does.
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 15
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 10
        ainputobject.DisplayName = "GPO Name"
        ' GPO Name is plain auto-quoted text with no dependency on Assign or any other item.
        ainputobject.Switch = "gponame="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 16
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 11
        ainputobject.DisplayName = "MM Security Methods"
        ' MM Security Methods is free auto-quoted text, so any list of methods is passed as typed.
        ainputobject.Switch = "mmsecmethods="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 17
        sRetVal.Item(ainputobject.Index) = ainputobject

        ahelpitem = New MyCommandItem
        ' Help takes the last slot, Index 12, with the help colour, IsHelpItem set and execution
        ' on double-click.
        ahelpitem.Index = 12
        ahelpitem.DisplayName = "Help"
        ahelpitem.Switch = "?"
        ahelpitem.ExecuteOnDBLClick = True
        ahelpitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        ahelpitem.IsHelpItem = True
        ahelpitem.SyntaxPosition = 18
        sRetVal.Item(ahelpitem.Index) = ahelpitem

        Return sRetVal
    End Function
End Module
