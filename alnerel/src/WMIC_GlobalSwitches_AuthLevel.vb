' Builds a two-entry item collection: a required combo-box value offering seven
' authentication-level choices after the switch ":", followed by a help entry with switch "/?".
' The function advances the shared counter globalNextSyntaxPosition_ and numbers its entries from
' it. Every call therefore moves the syntax positions that later builders hand out, and the order
' in which these builders run decides those numbers.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_AuthLevel
Public Function InitializeWMICGlobalSwitchesAuthLevelData() As alnerel.MyCommandItemCollection

  Dim r_ As New alnerel.MyCommandItemCollection
  With r_
    .ExtractDataOfSelectedItemOnly = False
    ' The collection starts with no item selected, shown by index -1, and it is flagged as the end
    ' of a branch.
    .IsEndOfBranch = True
    .CurrentlySelectedItemIndex = -1

    ' i_ starts at -1 and is raised before each entry, so the entries get indexes 0 and 1 and the
    ' final Count is i_ + 1 = 2.
    Dim i_ As Integer = -1

    Dim item_ As alnerel.MyCommandItem

    ' The shared counter is bumped once per call, and a local copy is then raised before each
    ' entry. If the counter was 5 on entry it becomes 6, the value entry gets position 7 and the
    ' help entry gets 8.
    globalNextSyntaxPosition_ += 1
    Dim syntaxpos As Integer = globalNextSyntaxPosition_

    item_ = InitializeMyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "authentication Level"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
    item_.IsRequired = True
    item_.AutoQuote = True
    ' The result of this first IncrementComboIndex call is discarded; each (False, False) call
    ' below supplies the last argument for one choice.
    alnerel.Declarations.IncrementComboIndex(True, True)
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Default", "Default", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "None", "None", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Connect", "Connect", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Call", "Call", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Pkt", "Pkt", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Pktintegrity", "Pktintegrity", alnerel.Declarations.IncrementComboIndex(False, False))
    alnerel.Declarations.SetComboBoxData(item_.ComboBoxItems, "Pktprivacy", "Pktprivacy", alnerel.Declarations.IncrementComboIndex(False, False))
    item_.ConcatenateTextValueToPrevText = True
    item_.ConcatenateSwitchToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    item_.SyntaxPosition = syntaxpos
    ' ReDim Preserve grows the array to i_ + 1 slots while keeping earlier entries, so it must run
    ' before the assignment that follows.
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    ' The help entry is created with New rather than through InitializeMyCommandItem, so it does
    ' not pass through that helper.
    item_ = New MyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "Help"
    item_.Switch = "/?"
    item_.ExecuteOnDBLClick = True
    item_.PermanentBgColor = globalHelpItemBackgroundColoR_
    item_.IsHelpItem = True
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_


    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
