Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module Initialize_DFSUtil_Server_Registry_LDAP_Timeout_Set_Data
    ''' <summary>
    ''' End of branch for setting the LDAP timeout: a required value box, then a required server
    ''' name box, then Help. It reads the counter but never changes it.
    ''' </summary>
    Public Function InitializeDFSUtilServerRegistryLDAPTimeoutSetData() As MyCommandItemCollection
        Dim Co As New MyCommandItemCollection
        Dim Item As New MyCommandItem
        Dim i As Integer
        Dim InitialSyntaxPosition As Integer
        Co.ExtractDataOfSelectedItemOnly = False
        Co.IsEndOfBranch = True
        Co.CurrentlySelectedItemIndex = -1

        i = -1
        'Get the Syntax position for the item
        'The syntax Position is used to order the options in the commandline
        InitialSyntaxPosition = globalNextSyntaxPosition_

        'Get value

        'Get an instance of the item before setting its properties
        Item = InitializeMyCommandItem()
        i += 1
        ' Value comes first and gets counter + 1. For example, a counter of 5 gives Value 6,
        ' Server 7 and Help 8.
        InitialSyntaxPosition += 1
        Item.Index = i
        Item.DisplayName = "Value"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = Item

        'Get server name

        'Get an instance of the item before setting its properties
        Item = InitializeMyCommandItem()
        i += 1
        ' Server is placed after Value, so swapping these blocks would change the option order.
        InitialSyntaxPosition += 1
        Item.Index = i
        Item.DisplayName = "Server"
        Item.InputControlType = Declarations.InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = Item

        'Get an instance of the Help item before setting its properties

        Dim HelpItem As New MyCommandItem

        i += 1
        InitialSyntaxPosition += 1
        HelpItem.Index = i
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = InitialSyntaxPosition
        ReDim Preserve Co.Item(i)
        Co.Item(i) = HelpItem
        ' Three items give a last index of 2 and a count of 3.
        Co.Count = i + 1

        'Return the completed item
        InitializeDFSUtilServerRegistryLDAPTimeoutSetData = Co
    End Function


End Module
