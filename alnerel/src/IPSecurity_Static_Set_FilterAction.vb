''' <summary>
''' Builds the leaf collection of parameters for setting an IPSec filter action: eight input items
''' followed by a Help entry, returned as a MyCommandItemCollection. Each item is created fresh,
''' filled in, and stored at the array slot named by its own Index. Name and GUID are tied together
''' through their DependencyPolicies and ExclusiveList strings. The other items carry free-text or
''' yes/no and fixed-choice combo values. SyntaxPosition numbers the items in order starting from 7,
''' continuing after the 6 used by the parent Set menu.
''' </summary>
Module IPSecurity_Static_Set_FilterAction
    Public Function InitializeNetshIPSecurityStaticSetFilterActionData() As MyCommandItemCollection

        Dim sRetVal As New MyCommandItemCollection
        ' Count 10 matches the ten slots 0 to 9 reDimmed next: nine input items plus Help. Adding
        ' a parameter means changing both.
        sRetVal.Count = 10
        ReDim sRetVal.Item(0 To 9)
        ' Unlike the Set parent, data is taken from every item rather than only the selected one.
        ' IsEndOfBranch marks this collection as a leaf with no deeper sub-collections.
        sRetVal.ExtractDataOfSelectedItemOnly = False
        sRetVal.IsEndOfBranch = True
        sRetVal.CurrentlySelectedItemIndex = -1 'nontriggering value for combobox selection
        sRetVal.ParentName = "Netsh IPSecurity Static Set FilterAction"

        Dim ahelpitem As New MyCommandItem
        Dim ainputobject As MyCommandItem

        'Define basic filter action parameters 
        ainputobject = New MyCommandItem
        ' Every item is stored at sRetVal.Item(Index), so Index acts as the array subscript. It
        ' must be unique and within 0 to 9, or an earlier item is overwritten or the store goes
        ' out of bounds.
        ainputobject.Index = 0
        ainputobject.DisplayName = "Name"
        ainputobject.Switch = "name="
        ' Name and GUID each point at the other's switch in both DependencyPolicies and
        ' ExclusiveList. Renaming either switch string means updating the reference held by the
        ' other item as well.
        ainputobject.DependencyPolicies = "guid=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.IsRequired = True
        ainputobject.ExclusiveList = "guid=" & "-"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition climbs by one per item from 7 up to 16 for Help, in the same order as
        ' Index. Inserting an item means renumbering every item after it.
        ainputobject.SyntaxPosition = 7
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
        ainputobject.SyntaxPosition = 8
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 2
        ainputobject.DisplayName = "New Name"
        ainputobject.Switch = "newname="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ' New Name is optional for filter actions, as it is in the filter list, policy
        ' and rule lists.
        ainputobject.IsRequired = False
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 9
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 3
        ainputobject.DisplayName = "Description"
        ainputobject.Switch = "description="
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 10
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 4
        ainputobject.DisplayName = "QM Perfect Forward Secrecy"
        ainputobject.Switch = "qmpfs="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.AutoQuote = True
        ' Uses the module-level yesNoCombO_ list rather than building its own, as In Pass and Soft
        ' do below.
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 11
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 5
        ainputobject.DisplayName = "In Pass"
        ainputobject.Switch = "inpass="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.AutoQuote = True
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 12
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 6
        ainputobject.DisplayName = "Soft"
        ainputobject.Switch = "soft="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ainputobject.ComboBoxItems = yesNoCombO_
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 13
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 7
        ainputobject.DisplayName = "Action"
        ainputobject.Switch = "action="
        ainputobject.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Action fills its own three-entry list. DisplayName is the label and Switch the lowercase
        ' token, and Count 3 must match the bounds 0 to 2.
        ReDim ainputobject.ComboBoxItems.Item(0 To 2)
        ainputobject.ComboBoxItems.Count = 3
        ainputobject.ComboBoxItems.Item(0).DisplayName = "Permit"
        ainputobject.ComboBoxItems.Item(0).Switch = "permit"
        ainputobject.ComboBoxItems.Item(1).DisplayName = "Block"
        ainputobject.ComboBoxItems.Item(1).Switch = "block"
        ainputobject.ComboBoxItems.Item(2).DisplayName = "Negotiate"
        ainputobject.ComboBoxItems.Item(2).Switch = "negotiate"
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 14
        sRetVal.Item(ainputobject.Index) = ainputobject

        ainputobject = New MyCommandItem
        ainputobject.Index = 8
        ainputobject.DisplayName = "QM Security Methods"
        ainputobject.Switch = "qmsecmethods="
        ' QM Security Methods is plain auto-quoted text, so no list of accepted values is offered
        ' for it here.
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 15
        sRetVal.Item(ainputobject.Index) = ainputobject

        ' Help sits last at Index 9 with the help background colour and IsHelpItem set. It runs on
        ' double-click rather than taking a value.
        ahelpitem = New MyCommandItem
        ahelpitem.Index = 9
        ahelpitem.DisplayName = "Help"
        ahelpitem.Switch = "?"
        ahelpitem.ExecuteOnDBLClick = True
        ahelpitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        ahelpitem.IsHelpItem = True
        ahelpitem.SyntaxPosition = 16
        sRetVal.Item(ahelpitem.Index) = ahelpitem

        Return sRetVal
    End Function
End Module
