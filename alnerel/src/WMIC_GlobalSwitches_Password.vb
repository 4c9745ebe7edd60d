' Builds a two-entry collection for a required password value entered as text after ":" with
' automatic quoting, plus a help entry. As in the other builders, the shared
' globalNextSyntaxPosition_ goes up by one per call, and the entries take the next two positions.
Option Explicit On

Imports alnerel.Declarations
Imports alnerel.Functions

Module WMIC_GlobalSwitches_Password
Public Function InitializeWMICGlobalSwitchesPasswordData() As alnerel.MyCommandItemCollection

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
    i_ += 1 : syntaxpos += 1
    item_.Index = i_
    item_.DisplayName = "password"
    item_.Switch = ":"
    item_.InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
    item_.IsRequired = True
    ' IsPassword is set only here among these builders, which sets this text entry apart from the
    ' others.
    item_.IsPassword = True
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
    ReDim Preserve .Item(i_)
    .Item(i_) = item_


    ' Two entries were stored at indexes 0 and 1, so Count is 2.
    .Count = i_ + 1
  End With

  Return r_

End Function
End Module
