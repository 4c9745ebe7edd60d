' Value-type records describe a command line as editable items, each MyCommandItem holding one
' switch with its input control, display and quoting settings. A MyCommandItemCollection groups
' items into a list, and SubCommandsCollection lets an item carry its own list, so items form a
' tree. Because these are structures, assigning one copies its fields, but the Item arrays inside
' are shared by reference, so changing an element through one copy shows in the other.
Imports System.Drawing

''' <summary>
''' One combo box choice: DisplayName is the text shown and Switch the text it stands for, as with
''' "CScript.exe" shown and "CScript" carried in the script host list.
''' </summary>
Public Structure MyComboBoxItemStruct
    Public DisplayName As String
    Public Switch As String
End Structure


Public Structure MyComboBoxItemsStruct


    ''' <summary>
    ''' Count is kept beside the array rather than read from its length, so whoever fills Item must
    ''' set both; the script host list sizes it with upper bound Count minus one, as in Count 2 with
    ''' New MyComboBoxItemStruct(1).
    ''' </summary>
    Public Item() As MyComboBoxItemStruct
    Public Count As Integer
    Public CurrentlySelected As Integer
    Public DefaultItemIndex As Integer
End Structure


Public Structure MyCommandItem
    ''' <summary>
    ''' Shared, so a single SharedItems exists for the whole type rather than one per item.
    ''' </summary>
    Public Shared SharedItems As SharedItemsStruct


    Public IsHidden As Boolean
    Public SharedValuesGroupIndex As Integer
    Public ExclusiveToAll As Boolean
    Public ExclusiveToNone As Boolean
    Public ExemptFromExclusiveToAll As Boolean
    Public IsHelpItem As Boolean

    Public IsGUITool As Boolean
    Public GUID As String


    Public IsProCommand As Boolean

    Public DependencyPolicies As String
    Public DependentExclusionList As String

    Public InitialValues As MyCommandItemInitialValues
    Public QuotingGroup As Integer


    Public UncheckWhenHidden As Boolean


    Public TextValueContainsMultipleSelectioN_ As Boolean
    Public FullName As String
    Public Description As String
    Public UnSupportedOSString As String
    Public ListviewIndex As Integer
    Public TextValueAppendage As String
    Public DisplayName As String
    Public ListviewDisplaynameIndentation As Integer
    Public ExecuteOnClick As Boolean
    Public IncludeInHelpSyntax As Boolean
    Public ExecuteOnDBLClick As Boolean
    Public IsPassword As Boolean
    Public SwitchIsCaseSensitive As Boolean
    Public TextValue As String
    Public Switch As String
    Public Index As Integer
    Public BrowseDialogType As Integer
    Public FileFilterString As String
    Public ConcatenateTextValueToPrevText As Boolean
    Public ConcatenateSwitchToPrevText As Boolean

    Public AppendToNextText As Boolean
    Public IsLeaf As Boolean
    Public IsRequired As Boolean
    Public IsChecked As Boolean
    Public IsCheckedInListview As Boolean
    Public ForceTextValueColorToSwitchColor As Boolean
    Public AutoQuote As Boolean
    Public AlwaysQuote As Boolean
    Public QuoteWithSwitch As Boolean

    Public SyntaxPosition As Integer
    Public ExclusiveList As String

    Public PermanentBgColor As Color
    Public PermanentFgColor As Color

    Public InputControlType As Integer


    Public TextboxOnlySwitch As String
    Public ComboboxOnlySwitch As String
    Public CheckboxAndTextboxValue As String
    Public CheckAndComboTextValue As String
    Public TextAndComboTextValue As String
    Public ComboBoxItems As MyComboBoxItemsStruct


    Public IsCommandRoot As Boolean

    Public Flag1 As Boolean
    Public Flag2 As Boolean
    Public Flag3 As Boolean
    Public Flag4 As Boolean


    Public NoExecute As Boolean

    ''' <summary>
    ''' Child items of this one; since the collection holds MyCommandItem again, items can nest to
    ''' any depth.
    ''' </summary>
    Public SubCommandsCollection As MyCommandItemCollection

    Public IsReadOnly As Boolean

    Public IsDisabled As Boolean

End Structure

Public Structure MyCommandItemInitialValues
    Public InitialValuesSet As Boolean
    Public IsRequired As Boolean
    Public IsDisabled As Boolean
End Structure

Public Structure MyCommandItemCollection
    Public Item() As MyCommandItem
    Public ParentName As String
    Public Count As Integer
    Public IsEndOfBranch As Boolean
    Public CurrentlySelectedItemIndex As Integer
    Public ExtractDataOfSelectedItemOnly As Boolean


End Structure

Public Structure SharedItemsStruct
    Public Count As Integer
    Public Item() As MyCommandItem
End Structure

''' <summary>
''' The type of Declarations.Flags; no flag is read yet.
''' </summary>
Public Class MyFlags
End Class

''' <summary>
''' The type of MyARPObjStruct.IFaceInfo; nothing fills it yet.
''' </summary>
Public Class MyInterfaceInfoCollection
End Class
