''' <summary>
''' Builds the leaf collection for setting an IPSec filter list: four text inputs and a Help entry.
''' Each item is stored at the array slot named by its Index. Name and GUID reference each other
''' through their DependencyPolicies and ExclusiveList strings, both are marked required, and every
''' input is auto-quoted text. SyntaxPosition runs from 7 to 11 in item order, following the parent
''' Set menu's 6.
''' </summary>
Module IPSecurity_Static_Set_FilterList
    Public Function InitializeNetshIPSecurityStaticSetFilterListData() As MyCommandItemCollection

        Dim sRetVal As New MyCommandItemCollection
        ' Count 5 matches slots 0 to 4: four inputs plus Help. Both must change together.
        sRetVal.Count = 5
        ReDim sRetVal.Item(0 To 4)
        sRetVal.ExtractDataOfSelectedItemOnly = False
        ' The collection is flagged as a leaf, and data is read from all items rather than only
        ' the selected one.
        sRetVal.IsEndOfBranch = True
        sRetVal.CurrentlySelectedItemIndex = -1 'nontriggering value for combobox selection
        sRetVal.ParentName = "Netsh IPSecurity Static Set FilterList"

        Dim ahelpitem As New MyCommandItem
        Dim ainputobject As MyCommandItem

        'Define basic filter list parameters 
        ainputobject = New MyCommandItem
        ainputobject.Index = 0
        ainputobject.DisplayName = "Name"
        ainputobject.Switch = "name="
        ' Mirrors the GUID item below, which names name= in the same two properties. A change to
        ' either switch string has to be made in both places.
        ainputobject.DependencyPolicies = "guid=" & "^14~0"
        ainputobject.InputControlType = InputControlTypeEnum.TextBox
        ainputobject.AutoQuote = True
        ainputobject.ExclusiveList = "guid=" & "-"
        ainputobject.IsRequired = True
        ainputobject.ConcatenateTextValueToPrevText = True
        ainputobject.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ainputobject.SyntaxPosition = 7
        ' The item lands at the slot given by its Index, so a duplicate Index would silently
        ' replace an earlier item.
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
        ' New Name and Description leave IsRequired unset, unlike Name and GUID above.
        ainputobject.AutoQuote = True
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

        ahelpitem = New MyCommandItem
        ' Help is the final slot, Index 4, at SyntaxPosition 11, and runs on double-click instead
        ' of taking input.
        ahelpitem.Index = 4
        ahelpitem.DisplayName = "Help"
        ahelpitem.Switch = "/?"
        ahelpitem.ExecuteOnDBLClick = True
        ahelpitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        ahelpitem.IsHelpItem = True
        ahelpitem.SyntaxPosition = 11
        sRetVal.Item(ahelpitem.Index) = ahelpitem

        Return sRetVal
    End Function
End Module
