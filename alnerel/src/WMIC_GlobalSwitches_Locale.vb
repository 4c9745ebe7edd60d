' Builds a two-entry collection for a required, auto-quoted locale identifier typed as free text
' after ":", plus a help entry. The call advances the shared globalNextSyntaxPosition_ by one and
' derives both entries' positions from it.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_Locale
Public Function InitializeWMICGlobalSwitchesLocaleData() As alnerel.MyCommandItemCollection

  Dim r_ As New alnerel.MyCommandItemCollection
  With r_
    .ExtractDataOfSelectedItemOnly = False
    .IsEndOfBranch = True
    .CurrentlySelectedItemIndex = -1

    Dim i_ As Integer = -1

    Dim item_ As alnerel.MyCommandItem

    globalNextSyntaxPosition_ += 1
    Dim syntaxpos As Integer = globalNextSyntaxPosition_

    item_ = InitializeMyCommandItem()
    ' i_ goes from -1 to 0 and syntaxpos to one past the advanced counter, so this entry is index
    ' 0 with the lower of the two positions.
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "locale identifier"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
    item_.IsRequired = True
    item_.AutoQuote = True
    item_.ConcatenateTextValueToPrevText = True
    item_.ConcatenateSwitchToPrevText = True
    item_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    item_.SyntaxPosition = syntaxpos
    ReDim Preserve .Item(i_)
    .Item(i_) = item_

    item_ = New MyCommandItem()
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "Help"
    item_.Switch = "/?"
    item_.ExecuteOnDBLClick = True
    item_.PermanentBgColor = globalHelpItemBackgroundColoR_
    item_.IsHelpItem = True
    item_.SyntaxPosition = syntaxpos
    ' The array grows to two slots without losing the entry stored at index 0.
    ReDim Preserve .Item(i_)
    .Item(i_) = item_


    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
