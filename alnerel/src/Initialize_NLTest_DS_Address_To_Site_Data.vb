' Builds the parameter collection for the nltest address-to-site lookup: a shared target-server
' entry, then a machine-name text box, then an addresses text box. Each entry is appended by
' growing the Item array one slot with ReDim Preserve. iCounter tracks the last filled index and
' iSyntaxPosition tracks the place each entry takes in the command line. Count is set to iCounter
' + 1 at the end, so it matches the array length.
Option Explicit On
Module Initialize_NLTest_DS_Address_To_Site_Data
    Public Function InitializeNLTestDSAddressToSiteData() As MyCommandItemCollection
        ' These flags mark this collection as a leaf of the command tree with no item chosen yet.
        InitializeNLTestDSAddressToSiteData.ExtractDataOfSelectedItemOnly = False
        InitializeNLTestDSAddressToSiteData.IsEndOfBranch = True
        InitializeNLTestDSAddressToSiteData.CurrentlySelectedItemIndex = -1 'clear
        '-----------------------------------------------------------------------------------------------------------------------------------------
        Dim jCounter As New MyCommandItem
        ' iCounter starts at -1 so that each increment before a ReDim gives the next free index,
        ' beginning at 0. iSyntaxPosition starts at 1 so that the first entry lands on position 2.
        Dim iCounter As Integer = -1
        Dim iSyntaxPosition = 1
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        ReDim Preserve InitializeNLTestDSAddressToSiteData.Item(iCounter)
        '   shared swtch    nltest  <> /dsaddresstosite <domain ControllerName> <HexaDecimal_Address>
        InitializeNLTestDSAddressToSiteData.Item(iCounter) = _NLTest_server_Shared_Switch.InitializeNLTestServerSharedSwitchData
        InitializeNLTestDSAddressToSiteData.Item(iCounter).Index = iCounter
        InitializeNLTestDSAddressToSiteData.Item(iCounter).SyntaxPosition = iSyntaxPosition
        '-----------------------------------------------------------------------------------------------------------------------------------------
        jCounter = InitializeMyCommandItem()
        iCounter = iCounter + 1
        ' This step adds 2 rather than 1, so positions run 2, 4, 5 and position 3 is never used by
        ' this command.
        iSyntaxPosition = iSyntaxPosition + 2
        jCounter.Index = iCounter
        jCounter.DisplayName = "Machine name"
        jCounter.InputControlType = Declarations.InputControlTypeEnum.TextBox
        jCounter.AutoQuote = True
        jCounter.ConcatenateTextValueToPrevText = True
        jCounter.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        jCounter.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeNLTestDSAddressToSiteData.Item(iCounter)
        InitializeNLTestDSAddressToSiteData.Item(iCounter) = jCounter
        '-----------------------------------------------------------------------------------------------------------------------------------------
        jCounter = InitializeMyCommandItem()
        iCounter = iCounter + 1
        iSyntaxPosition = iSyntaxPosition + 1
        jCounter.Index = iCounter
        jCounter.DisplayName = "Address(es)"
        ' Unlike the machine name, this entry carries its own switch text, '/addresses:',
        ' alongside its quoted value.
        jCounter.Switch = "/addresses:"
        jCounter.InputControlType = Declarations.InputControlTypeEnum.TextBox
        jCounter.AutoQuote = True
        jCounter.ConcatenateTextValueToPrevText = True
        jCounter.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        jCounter.SyntaxPosition = iSyntaxPosition
        ReDim Preserve InitializeNLTestDSAddressToSiteData.Item(iCounter)
        InitializeNLTestDSAddressToSiteData.Item(iCounter) = jCounter
        '-----------------------------------------------------------------------------------------------------------------------------------------
        InitializeNLTestDSAddressToSiteData.Count = iCounter + 1
    End Function
End Module
