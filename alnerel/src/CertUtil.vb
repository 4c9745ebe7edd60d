''' <summary>
''' Module members are shared, so InitializeCertUtilData is called without creating an instance.
''' </summary>
Module CertUtil
''' <summary>
''' Builds 118 option items followed by one Help item, 119 in all, in display order. Each item is
''' stored at the array slot equal to its Index. The function also advances the shared syntax
''' counter by one as a side effect.
''' </summary>
Function InitializeCertUtilData() As MyCommandItemCollection
    ' A new collection is built on each call. Only the shared syntax counter carries over between
    ' calls.
    Dim ResultingCommandItems As New MyCommandItemCollection()
    Dim CommandItem As New MyCommandItem
    ResultingCommandItems.ExtractDataOfSelectedItemOnly = False
    ResultingCommandItems.IsEndOfBranch = True
    ' -1 lies below the first zero-based index, so the returned list has no item marked as
    ' selected.
    ResultingCommandItems.CurrentlySelectedItemIndex = -1

    ' Starting at -1 makes the first += 1 produce 0. Each item's Index therefore equals the array
    ' slot its ReDim Preserve opens, because ReDim Preserve Item(n) leaves n + 1 slots and keeps
    ' the earlier entries.
    Dim CurrentItemZeroBasedIndex As Integer = -1
    ' The shared counter moves by one only, yet the items below take 119 consecutive positions
    ' after it. With the counter at 39 before this line, it is left at 40, -f gets 41, the
    ' operation/verb dropdown 63 and Help 159.
    globalNextSyntaxPosition_ += 1
    ' Every item adds one to this local copy before storing it, so an item's SyntaxPosition is
    ' this start value plus its zero-based Index plus one. Index and SyntaxPosition keep that
    ' fixed gap through the whole list.
    Dim CurrentSyntaxPosition As Integer = globalNextSyntaxPosition_


    ' +++++++++++++++++++++++++++++++++++++++++++++++++++++
    ' start item syntax generation
    ' status of attributes
    ' color         global
    ' other         global
    ' special         local
    ' 
    ' ++++++++++++++++++++++++++++++
    '         -f
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    ' Incremented before it is stored, so no item takes the value read from the global counter
    ' itself. With a start value of 40, -f at Index 0 is given position 41.
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Force overwrite"
    CommandItem.Switch = "-f"
    ' Each entry is name^pair and entries are separated by commas. Every continued piece ends with
    ' a comma inside the quotes; leaving one out would fuse two entries, e.g.
    ' "-sign^1~2-verify^1~2". The names are values of the operation/verb dropdown.
    CommandItem.DependencyPolicies = "-convertepf^1~2,-mergepfx^1~2,-recoverkey^1~2,-getkey^1~2,-importcert^1~2," & _
                                     "-importkms^1~2,-delreg^1~2,-setreg^1~2,-oid^1~2,-sign^1~2," & _
                                     "-verify^1~2,-verifykeys^1~2,-scroots^1~2,-tcainfo^1~2,-entinfo^1~2," & _
                                     "-dcinfo^1~2,-urlcache^1~2,-catemplates^1~2,-templatecas^1~2,-template^1~2," & _
                                     "-dsPublish^1~2,-viewdelstore^14~24,-viewstore^14~24,-repairstore^14~24,-store^14~24," & _
                                     "-restorekey^14~24,-restoredb^14~24,-restore^14~24,-backupkey^14~24,-backupdb^14~24," & _
                                     "-backup^14~24,-deleterow^14~24,-renewcert^14~24,-installcert^14~24,-getcrl^14~24," & _
                                     "-ca.chain^14~24,-ca.cert^14~24,-cainfo^14~24,-encode^14~24,-addstore^14~24," & _
                                     "-dump^14~24,-decodehex^14~24,-decode^14~24"

    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    ' All 118 option items share this group color.
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -nullsign
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Use hash of data as signature"
    CommandItem.Switch = "-nullsign"
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -enterprise
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Use local machine Enterprise registry certificate store"
    CommandItem.Switch = "-enterprise"
    CommandItem.DependencyPolicies = "-verify^1~2,-tcainfo^1~2,-viewdelstore^14~24,-viewstore^14~24," & _
                                     "-repairstore^14~24,-verifystore^14~24,-delstore^14~24," & _
                                     "-store^14~24,-addstore^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -user
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Use HKEY_CURRENT_USER keys or certificate store"
    CommandItem.Switch = "-user"
    ' The uneven indent of the continued lines lies outside the string literals and does not
    ' affect the resulting text. Only the quoted pieces and their commas count.
    CommandItem.DependencyPolicies = "-mergepfx^1~2,-recoverkey^1~2,-setreg^1~2,-getreg^1~2,-verify^1~2," & _
    "-verifykeys^1~2,-tcainfo^1~2,-entinfo^1~2," & _
                                     "-dcinfo^1~2," & _
                                     "-pulse^1~2,-catemplates^1~2,-templatecas^1~2,-template^1~2," & _
                                     "-dsPublish^1~2,-viewdelstore^14~24,-viewstore^14~24," & _
                                     "-repairstore^14~24,-verifystore^14~24,-delstore^14~24," & _
                                     "-store^14~24,-addstore^14~24"

    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -ut
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "display user templates"
    CommandItem.Switch = "-ut"
    CommandItem.DependencyPolicies = "-catemplates^1~2,-template^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -mt
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "display machine templates"
    CommandItem.Switch = "-mt"
    CommandItem.DependencyPolicies = "-catemplates^1~2,-template^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -dc
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Domain Controller"
    CommandItem.Switch = "-dc"
    ' Same continuation rule as -f: each quoted piece ends with a comma before the & _ break.
    CommandItem.DependencyPolicies = "-convertepf^1~2,-tcainfo^1~2,-installdefaulttemplates^1~2,-catemplates^1~2," & _
    "-templatecas^1~2,-dsPublish^1~2,-viewdelstore^14~24,-viewstore^14~24," & _
                                     "-verifystore^14~24,-delstore^14~24," & _
                                     "-store^14~24,-addstore^14~24"

    ' Unlike the neighbouring switches, -dc is a TextBox, so it takes typed input.
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -split
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Split embedded ASN.1 elements and save to files"
    CommandItem.Switch = "-split"
    CommandItem.DependencyPolicies = "-convertepf^1~2,-mergepfx^1~2,-recoverkey^1~2,-importkms^1~2,-verify^1~2," & _
                                     "-scroots^1~2,-scinfo^1~2,-urlcache^1~2,-repairstore^14~24," & _
                                     "-verifystore^14~24,-store^14~24,-view^14~24,-schema^14~24," & _
                                     "-crl^14~24,-getcrl^14~24,-ca.chain^14~24,-ca.cert^14~24," & _
                                     "-dump^14~24,-cainfo^14~24"

    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -p
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "password"
    CommandItem.Switch = "-p"
    CommandItem.DependencyPolicies = "-convertepf^1~2,-mergepfx^1~2,-recoverkey^1~2,-importkms^1~2,-scroots^1~2," & _
                                     "-restorekey^14~24,-restore^14~24,-backupkey^14~24,-backup^14~24,-dump^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' IsPassword is set on this item only.
    CommandItem.IsPassword = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -urlfetch
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Retrieve and verify AIA Certs and CDP CRLs"
    CommandItem.Switch = "-urlfetch"
    CommandItem.DependencyPolicies = "-verify^1~2,-scinfo^1~2,-tcainfo^1~2,-dcinfo^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -t
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "URL fetch timeout (milliseconds)"
    CommandItem.Switch = "-t"
    CommandItem.DependencyPolicies = "-recoverkey^1~2,-verify^1~2,-scinfo^1~2,-tcainfo^1~2,-dcinfo^1~2,-verifystore^14~24,-backupkey^14~24,-dump^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -gmt
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Display times as GMT"
    CommandItem.Switch = "-gmt"
    ' Sets no DependencyPolicies. -seconds, -v and -privatekey are the other switches in this list
    ' without one.
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -silent
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Use silent flag to acquire crypt context"
    CommandItem.Switch = "-silent"
    CommandItem.DependencyPolicies = "-convertepf^1~2,-importkms^1~2,-sign^1~2,-verify^1~2," & _
                                     "-verifykeys^1~2,-scinfo^1~2,-repairstore^14~24," & _
                                     "-verifystore^14~24,-store^14~24,-view^14~24,-renewcert^14~24," & _
                                     "-installcert^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -seconds
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Display times with seconds and milliseconds"
    CommandItem.Switch = "-seconds"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -v
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Verbose operation"
    CommandItem.Switch = "-v"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    ' One of the two items with IncludeInHelpSyntax; the other is operation/verb.
    CommandItem.IncludeInHelpSyntax = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -privatekey
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Display private key data"
    CommandItem.Switch = "-privatekey"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -config
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Machine name\CA Name"
    ' The label is Machine name\CA Name, one value containing a backslash.
    CommandItem.Switch = "-config"
    CommandItem.DependencyPolicies = "-getkey^1~2,-importcert^1~2,-importkms^1~2,-setreg^1~2,-getreg^1~2," & _
                                     "-verifykeys^1~2,-catemplates^1~2,-databaselocations^14~24,-dynamicfilelist^14~24," & _
                                     "-restorekey^14~24,-restoredb^14~24,-restore^14~24,-backupkey^14~24,-backupdb^14~24," & _
                                     "-backup^14~24,-deleterow^14~24,-db^14~24,-view^14~24,-schema^14~24," & _
                                     "-renewcert^14~24,-installcert^14~24,-shutdown^14~24,-crl^14~24,-getcrl^14~24," & _
                                     "-ca.chain^14~24,-ca.cert^14~24,-cainfo^14~24,-pingadmin^14~24,-ping^14~24," & _
                                     "-getconfig^14~24,-isvalid^14~24,-revoke^14~24,-setextension^14~24,-setattributes^14~24," & _
                                     "-deny^14~24,-resubmit^14~24"

    ' The -config value is typed text; no browse dialog is attached.
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -symkeyalg
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Symmetric Key Algorithm"
    CommandItem.Switch = "-symkeyalg"
    ' -importkms is the only operation for -symkeyalg, and the key length item that follows
    ' depends on -symkeyalg.
    CommandItem.DependencyPolicies = "-importkms^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    ' ,
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Key Length"
    ' The comma is the switch text itself. The concatenate flags below refer to the previous text,
    ' and the item placed just before this one is -symkeyalg. Moving either block apart changes
    ' what the comma and the key length are joined to.
    CommandItem.Switch = ","
    ' Names the item directly above by its switch, -symkeyalg, rather than by its DisplayName,
    ' Symmetric Key Algorithm. References in this list use either field, so check both when
    ' renaming.
    CommandItem.DependencyPolicies = "-symkeyalg^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.ConcatenateTextValueToPrevText = True
    ' Both concatenate flags are set, here and on the salt string item. The +, - and @ list items
    ' further down set only ConcatenateTextValueToPrevText, not the switch flag.
    CommandItem.ConcatenateSwitchToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -csp
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "provider"
    CommandItem.Switch = "-csp"
    ' Three ^1~2 operations and -repairstore with ^14~24.
    CommandItem.DependencyPolicies = "-convertepf^1~2,-mergepfx^1~2,-recoverkey^1~2,-repairstore^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -restrict
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Restriction List"
    CommandItem.Switch = "-restrict"
    ' -restrict and -out both depend on exactly -db and -view with the same pair.
    CommandItem.DependencyPolicies = "-db^14~24,-view^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -out
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Column List"
    CommandItem.Switch = "-out"
    ' Same two operations as -restrict.
    CommandItem.DependencyPolicies = "-db^14~24,-view^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Operation/Verb
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    ' Operation/verb is Index 22; with a start value of 40 it gets position 63.
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "operation/verb"
    ' Sets no DependencyPolicies. Its values (-sign, -verify and so on) are the names that most
    ' other items list in theirs, so changing a value here means changing those strings as well.
    CommandItem.ForceTextValueColorToSwitchColor = True
    ' IncludeInHelpSyntax is set only here and on -v.
    CommandItem.IncludeInHelpSyntax = True
    ' ForceTextValueColorToSwitchColor is set on this dropdown and on CAST 64 encryption only.
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    ' IncrementComboIndex(True, True) runs before the first entry of every dropdown here, and its
    ' result is discarded. Each entry then takes its index from a further call made as its line
    ' runs, so the order of these lines decides each entry's index.
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "Add certificate to store", "-addstore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Backup Active Directory Certificate Services", "-backup", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Backup Active Directory Certificate Services database", "-backupdb", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Backup Active Directory Certificate Services certificate and private key", "-backupkey", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Convert PFX files to EPF file", "-convertepf", IncrementComboIndex(False, False))
    ' -vroot and -vocsproot are named by the delete checkbox, together with URL / CRL / All.
    SetComboBoxData(CommandItem.ComboBoxItems, "Create/delete web virtual roots and file shares", "-vroot", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Create/delete web virtual roots for OCSP web proxy", "-vocsproot", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Decode hexadecimal-encoded file", "-decodehex", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Decode Base64-encoded file", "-decode", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete certificate from store", "-delstore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete registry value", "-delreg", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete server database row", "-deleterow", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete certificate from store", "-viewdelstore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Deny pending request", "-deny", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display templates", "-template", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display CAs for template", "-templatecas", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display templates for a certification authority (CA)", "-catemplates", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display or delete URL cache entries", "-urlcache", IncrementComboIndex(False, False))
    ' -machineinfo is named only by Domain Name \ Machine Name $, together with -entinfo.
    SetComboBoxData(CommandItem.ComboBoxItems, "Display Active Directory machine object information", "-machineinfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display domain controller information", "-dcinfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display enterprise information", "-entinfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display CA information", "-tcainfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display smart card information", "-scinfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display ObjectId or set display name", "-oid", IncrementComboIndex(False, False))
    ' -error is the only name in the error code item's DependencyPolicies.
    SetComboBoxData(CommandItem.ComboBoxItems, "Display error code message text", "-error", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display registry value", "-getreg", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display current certificate validity", "-isvalid", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display certification authority (CA) Information", "-cainfo", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display dynamic file List", "-dynamicfilelist", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Display database locations", "-databaselocations", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump configuration information or files", "-dump", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump Certificate Schema", "-schema", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump Certificate View", "-view", IncrementComboIndex(False, False))
    ' -db is named by -restrict, -out and -config.
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump Raw Database", "-db", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump certificate store (-store)", "-store", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Dump certificate store (-viewstore)", "-viewstore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Encode file to Base64", "-encode", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Get default configuration string", "-getconfig", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "get certificate revocation list (CRL)", "-getcrl", IncrementComboIndex(False, False))
    ' -hashfile is named only by input file Name.
    SetComboBoxData(CommandItem.ComboBoxItems, "Generate and display cryptographic hash over a file", "-hashfile", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Install Certification Authority certificate", "-installcert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Install default certificate templates", "-installdefaulttemplates", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Import user keys and certificates into server database for key archival", "-importkms", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Import a certificate file into the database", "-importcert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Manage smart card root certificates", "-scroots", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Merge PFX files", "-mergepfx", IncrementComboIndex(False, False))
    ' -asn is named only by file Name, together with -dump.
    SetComboBoxData(CommandItem.ComboBoxItems, "Parse ASN.1 file", "-asn", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Ping Active Directory Certificate Services Request interface", "-ping", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Ping Active Directory Certificate Services Admin interface", "-pingadmin", IncrementComboIndex(False, False))
    ' Other items write this operation as -dsPublish, with a capital P, while this value is all
    ' lowercase.
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate or CRL to Active Directory", "-dspublish", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish new CRLs (or delta CRLs only)", "-crl", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Pulse autoenrollment events", "-pulse", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Renew Certification Authority certificate", "-renewcert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Re-sign CRL or certificate", "-sign", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Revoke Certificate", "-revoke", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Recover archived private key", "-recoverkey", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Repair key association, update certificate properties or key security descriptor", "-repairstore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Retrieve archived private key recovery blob", "-getkey", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Retrieve the certification authority's certificate", "-ca.cert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Retrieve the certification authority's certificate chain", "-ca.chain", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Restore Active Directory Certificate Services", "-restore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Restore Active Directory Certificate Services database", "-restoredb", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Restore Active Directory Certificate Services certificate and private key", "-restorekey", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Resubmit pending request", "-resubmit", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Set attributes for pending request", "-setattributes", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Set extension for pending request", "-setextension", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Set registry value", "-setreg", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Shutdown Active Directory Certificate Services", "-shutdown", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Verify certificate in store", "-verifystore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Verify public/private key set", "-verifykeys", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Verify certificate, CRL or chain", "-verify", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         error code
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "error code"
    ' From here on most items set no Switch. Those that do use bare words or symbols (crl, delete,
    ' incremental, keeplog, republish, reusekeys, +, -, @, and the comma) rather than hyphen
    ' switches.
    CommandItem.DependencyPolicies = "-error^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' IsRequired is set; -error is its only operation.
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         PFX input file List
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "PFX Input File List"
    ' Shared by -convertepf and -mergepfx. The EPF and PFX output items each belong to only one of
    ' these.
    CommandItem.DependencyPolicies = "-convertepf^1~2,-mergepfx^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         EPF output file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "EPF Output File"
    CommandItem.DependencyPolicies = "-convertepf^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' FileSave, since it names a file to be written; the input list above uses FileOpen.
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         CAST 64 encryption
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "CAST 64 encryption"
    CommandItem.DependencyPolicies = "-convertepf^1~2"
    ' One of only two items with ForceTextValueColorToSwitchColor.
    CommandItem.ForceTextValueColorToSwitchColor = True
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "Use CAST 64 encryption", "cast", IncrementComboIndex(False, False))
    ' The two values differ only by a trailing hyphen, cast against cast-.
    SetComboBoxData(CommandItem.ComboBoxItems, "Use CAST 64 encryption (export)", "cast-", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         V3 CA certificate ID
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "V3 CA Certificate ID"
    ' Both V3 CA Certificate ID and the salt string that follows depend on -convertepf, the latter
    ' through this item's DisplayName.
    CommandItem.DependencyPolicies = "-convertepf^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    ' ,
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "salt string"
    ' Same comma pattern as Key Length. The item placed just before this one is V3 CA Certificate
    ' ID, which is also the name its DependencyPolicies uses.
    CommandItem.Switch = ","
    ' DependencyPolicies can name another item by its DisplayName, as here with V3 CA Certificate
    ' ID. This text repeats that DisplayName exactly, so renaming that item means changing this
    ' string as well.
    CommandItem.DependencyPolicies = "V3 CA Certificate ID^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.ConcatenateTextValueToPrevText = True
    CommandItem.ConcatenateSwitchToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Recovery Blob Input File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Recovery Blob Input File"
    ' -recoverkey only; IsRequired is set.
    CommandItem.DependencyPolicies = "-recoverkey^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         PFX output file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "PFX output File"
    ' The two operations carry different pairs within one item, ^1~2 and ^14~0.
    CommandItem.DependencyPolicies = "-mergepfx^1~2,-recoverkey^14~0"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Recipient Index
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Recipient Index"
    ' -recoverkey only, with no IsRequired.
    CommandItem.DependencyPolicies = "-recoverkey^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Serach Token
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Search Token"
    ' Search Token and Recovery Blob Output File both depend on -getkey; only the token is
    ' IsRequired.
    CommandItem.DependencyPolicies = "-getkey^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Recovery Blob Output File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Recovery Blob Output File"
    CommandItem.DependencyPolicies = "-getkey^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' A FileSave dialog for the blob to be written.
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         registry key
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "registry key"
    ' Same three registry operations as prog ID.
    CommandItem.DependencyPolicies = "-delreg^1~2,-setreg^1~2,-getreg^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    ' AppendToNextText is set only here and on prog ID, the two items that come before Registry
    ' Value Name.
    CommandItem.AppendToNextText = True
    ' The appendage is a single backslash; VB string literals have no escape sequences, so "\" is
    ' one character. With AppendToNextText it ties the chosen key to the following item's text.
    CommandItem.TextValueAppendage = "\"
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "Use CA's registry key", "ca", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use CA's restore registry key", "restore", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use policy module's registry key", "policy", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use first exit module's registry key", "exit", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use template registry key (use -user for user templates)", "template", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use enrollment registry key (use -user for user context)", "enroll", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Use chain configuration registry key", "chain", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         prog ID
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "prog ID"
    CommandItem.DependencyPolicies = "-delreg^1~2,-setreg^1~2,-getreg^1~2"
    ' Same backslash appendage as registry key. With key ca, prog ID X and value name Y, the
    ' pieces are arranged to read ca\X\Y; the value name item sets no appendage.
    CommandItem.TextValueAppendage = "\"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.AppendToNextText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Registry Value Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Registry Value Name"
    ' -setreg carries ^13~2 here while -delreg and -getreg carry ^14~2. The pair after ^ is chosen
    ' per item and operation, not fixed per operation.
    CommandItem.DependencyPolicies = "-delreg^14~2,-setreg^13~2,-getreg^14~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         User Key And Certificate File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "User Key And Certificate File"
    ' User Key And Certificate File and certificate ID both depend on -importkms only.
    CommandItem.DependencyPolicies = "-importkms^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         certificate ID
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "certificate ID"
    CommandItem.DependencyPolicies = "-importkms^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Value
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Value"
    ' -setreg only; IsRequired.
    CommandItem.DependencyPolicies = "-setreg^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         object Id
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "object ID"
    ' Besides -oid, this names Algorithm ID / Algorithm name and group ID by DisplayName, and both
    ' of those name object ID in return. Renaming any of the three means changing the strings in
    ' all three blocks.
    CommandItem.DependencyPolicies = "-oid^1~2,Algorithm ID / Algorithm name^14~0,group ID^14~0"
    ' ExclusiveList names the items that cannot be chosen together with this one, written between
    ' hyphens. Every name in these lists is a DisplayName or a switch with no leading hyphen (crl,
    ' republish, @). A name such as -sign would run into the separators.
    CommandItem.ExclusiveList = "-Algorithm ID / Algorithm name-group ID-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Algorithm Id / algorithm name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Algorithm ID / Algorithm name"
    CommandItem.DependencyPolicies = "-oid^1~2,object ID^14~0,group ID^14~0"
    ' Lists only object ID. Algorithm ID / Algorithm name and group ID do not exclude each other;
    ' object ID is the one that excludes both.
    CommandItem.ExclusiveList = "-object ID-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         group Id
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "group ID"
    CommandItem.DependencyPolicies = "-oid^1~2,object ID^14~0,Algorithm ID / Algorithm name^14~0"
    ' Same single exclusion as the algorithm item. IsRequired is set on all three members of this
    ' group even though they exclude one another.
    CommandItem.ExclusiveList = "-object ID-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Display name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Display Name"
    ' Display Name, delete Display Name, Language ID and object type all depend on object ID by
    ' DisplayName.
    CommandItem.DependencyPolicies = "object ID^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         delete display name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "delete Display Name"
    ' The bare word delete, the same Switch text the later delete checkbox uses.
    CommandItem.Switch = "delete"
    CommandItem.DependencyPolicies = "object ID^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Language ID
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Language ID"
    CommandItem.DependencyPolicies = "object ID^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         object type
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "object type"
    ' Depends on object ID; the dropdown values are numbers.
    CommandItem.DependencyPolicies = "object ID^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' The values are the numbers 1 to 3 as text; 1 is labelled as the default.
    SetComboBoxData(CommandItem.ComboBoxItems, "Template (default)", "1", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Issuance Policy", "2", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Application Policy", "3", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Certificate/CRL Input File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate / CRL input file list"
    ' crl here is the Switch of the Create an empty CRL item, not its DisplayName. The input file
    ' list, the serial number and crl exclude one another, and all three are IsRequired.
    CommandItem.DependencyPolicies = "-sign^1~2,crl^4~0,Serial number of certificate to create^4~0"
    CommandItem.ExclusiveList = "crl-Serial number of certificate to create-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Serial number of certificate to create
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Serial number of certificate to create"
    ' Names crl by switch and the input file list by DisplayName. The ExclusiveList on the next
    ' line covers the same two.
    CommandItem.DependencyPolicies = "-sign^1~2,crl^4~0,Certificate / CRL input file list^4~0"
    CommandItem.ExclusiveList = "-Certificate / CRL input file list-crl-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         crl
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Create an empty CRL"
    ' The bare word crl is also a dropdown value in URL / CRL / All, object, display and table.
    ' Searching for "crl" to find references to this checkbox also turns up those values.
    CommandItem.Switch = "crl"
    ' Mirrors the two items above: each of the three names the other two both in
    ' DependencyPolicies with ^4~0 and in its ExclusiveList.
    CommandItem.DependencyPolicies = "-sign^1~2,Serial number of certificate to create^4~0,Certificate / CRL input file list^4~0"
    CommandItem.ExclusiveList = "-Certificate / CRL input file list-Serial number of certificate to create-"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Certificate/CRL Output File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate / CRL output file list"
    ' Depends on -sign only; IsRequired with a FileOpen dialog.
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         new validity period(Start Date+dd:hh)
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "new validity period (Start Date+dd:hh)"
    ' The label gives the format: a start date, then + and days:hours. For example 30 days and 12
    ' hours after the start is written +30:12.
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         +
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "List of Serial Numbers to add"
    ' With -, the extension-ID list and @, this item forms a four-way exclusive set. Each of the
    ' four lists names the other three, so adding a fifth choice means extending all four strings.
    CommandItem.Switch = "+"
    CommandItem.DependencyPolicies = "-sign^1~2"
    ' @ here is the Switch of the Extension File item. The same @ is also the Switch of output
    ' Root File further down, so this text matches two items by switch.
    CommandItem.ExclusiveList = "-List of Serial Numbers to remove-list of extension Object IDs to remove-@-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.ConcatenateTextValueToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         -
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "List of Serial Numbers to remove"
    ' The switch is a single hyphen, the same character that separates ExclusiveList entries. The
    ' other lists refer to this item by its DisplayName, List of Serial Numbers to remove; a bare
    ' - entry could not be told apart from the separators.
    CommandItem.Switch = "-"
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.ExclusiveList = "-List of Serial Numbers to add-list of extension Object IDs to remove-@-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.ConcatenateTextValueToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    'list of extension Object IDs to remove
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "list of extension Object IDs to remove"
    ' The only member of the four-way set without a Switch. The others name it by its DisplayName,
    ' which starts with a lowercase "list"; that spelling has to match in their strings.
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.ExclusiveList = "-List of Serial Numbers to add-List of Serial Numbers to remove-@-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         @Extension File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Extension File"
    ' @ is put before the file name as its switch, and only the value flag asks for it to join the
    ' preceding text.
    CommandItem.Switch = "@"
    CommandItem.DependencyPolicies = "-sign^1~2"
    CommandItem.ExclusiveList = "-List of Serial Numbers to add-List of Serial Numbers to remove-list of extension Object IDs to remove-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    ' The filter uses the Windows Forms file dialog format, description|pattern. A second pair
    ' would follow another |, e.g. "INF files(*.inf)|*.inf|All files(*.*)|*.*".
    CommandItem.FileFilterString = "INF files(*.inf)|*.inf"
    ' The .inf filter applies to this item only.
    CommandItem.ConcatenateTextValueToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Certificate to verify
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate to verify"
    ' Certificate to verify and CRL to verify exclude each other, and each names the other with
    ' ^4~0. Both are IsRequired. Other items depend on them by these DisplayNames.
    CommandItem.DependencyPolicies = "-verify^1~2,CRL to verify^4~0"
    CommandItem.ExclusiveList = "-CRL to verify-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         CRL to verify
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "CRL to verify"
    ' Mirror of Certificate to verify. CA Certificate file, Issued Certificate File and Delta CRL
    ' File depend on this DisplayName.
    CommandItem.DependencyPolicies = "-verify^1~2,Certificate to verify^4~0"
    CommandItem.ExclusiveList = "-Certificate to verify-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Application Policy List
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Application Policy List"
    CommandItem.DependencyPolicies = "Certificate to verify^1~2"
    ' Excludes the two CA certificate file items, and both of those list the Application Policy
    ' List and Issuance Policy List in return.
    CommandItem.ExclusiveList = "-Crossed CA Certificate file-CA Certificate file-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Issuance Policy List
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Issuance Policy List"
    ' Same dependency and exclusions as Application Policy List.
    CommandItem.DependencyPolicies = "Certificate to verify^1~2"
    CommandItem.ExclusiveList = "-Crossed CA Certificate file-CA Certificate file-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Key Container Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Key Container Name"
    ' Key Container Name and the signing / encryption certificate file both depend on -verifykeys
    ' only.
    CommandItem.DependencyPolicies = "-verifykeys^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         signing / encryption certificate file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "signing / encryption certificate file"
    CommandItem.DependencyPolicies = "-verifykeys^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         update/save/view/delete
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "update / save / view / delete"
    ' Values equal labels. view, save, update and delete are used as names by the three items that
    ' follow.
    CommandItem.DependencyPolicies = "-scroots^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "update", "update", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "save", "save", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "view", "view", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "delete", "delete", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Input Root File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Input Root File"
    ' view and update are values of the -scroots action dropdown. view without a hyphen is
    ' different text from the -view operation.
    CommandItem.DependencyPolicies = "view^1~2,update^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         @
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "output Root File"
    CommandItem.Switch = "@"
    ' save is a value of the -scroots action dropdown. This item is the only one in that group
    ' tied to save.
    CommandItem.DependencyPolicies = "save^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.ConcatenateTextValueToPrevText = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Reader Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Reader Name"
    ' -scroots+delete joins two names with a plus. delete is a value of the update / save / view /
    ' delete dropdown and also the Switch of both the delete and delete Display Name checkboxes.
    ' view, save and update are values of that dropdown, not operation switches.
    CommandItem.DependencyPolicies = "-scroots+delete^1~2,view^1~2,save^1~2,update^1~2,-scinfo^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Domain Distinguished Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Domain Distinguished Name"
    ' -tcainfo only.
    CommandItem.DependencyPolicies = "-tcainfo^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         verify/delete
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "verify / delete"
    ' -dcinfo only. The values verify, deletebad and deleteall are text for the operation, not
    ' separate switches.
    CommandItem.DependencyPolicies = "-dcinfo^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "Verify", "verify", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete Bad", "deletebad", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delete All", "deleteall", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Domain Name \ Machine Name $
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Domain Name \ Machine Name $"
    ' IsRequired; shared by -entinfo and -machineinfo.
    CommandItem.DependencyPolicies = "-entinfo^1~2,-machineinfo^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         URL / CRL / All
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "URL / CRL / All"
    ' -urlcache only. The delete checkbox further down depends on this DisplayName.
    CommandItem.DependencyPolicies = "-urlcache^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "cached URL", "url", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "operate on all cached CRL URLs only", "crl", IncrementComboIndex(False, False))
    ' * covers all cached URLs, while crl limits the operation to CRL URLs.
    SetComboBoxData(CommandItem.ComboBoxItems, "operate on all cached URLs", "*", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         delete
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "delete"
    CommandItem.Switch = "delete"
    ' URL / CRL / All is named by DisplayName. So this checkbox follows that dropdown as well as
    ' the -vroot and -vocsproot operations.
    CommandItem.DependencyPolicies = "-vocsproot^1~2,-vroot^1~2,URL / CRL / All^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Template
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Template"
    ' Three operations with three different pairs, ^14~24, ^13~2 and ^14~2.
    CommandItem.DependencyPolicies = "-catemplates^14~24,-templatecas^13~2,-template^14~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         certificate file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "certificate file"
    ' certificate file and CRL file name each other with the same ^4~3 pair and exclude each
    ' other. A change on one side belongs on the other too.
    CommandItem.DependencyPolicies = "-dsPublish^1~2,CRL file^4~3,-importcert^1~2"
    CommandItem.ExclusiveList = "-CRL file-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         publish location
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "publish location"
    ' Joins the -dsPublish operation and the certificate file DisplayName with a plus, the same
    ' form Reader Name uses with -scroots.
    CommandItem.DependencyPolicies = "-dsPublish+certificate file^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate to DS Enterprise store", "ntauthca", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate to DS Trusted Root store", "rootca", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish CA certificate to DS CA object", "subca", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish cross certificate to DS CA object", "crossca", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate to DS Key Recovery Agent object", "kra", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate to User DS object", "user", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Publish certificate to Machine DS object", "machine", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         crl file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "CRL file"
    ' Mirror of the certificate file entry; both are IsRequired and both depend on -dsPublish.
    CommandItem.DependencyPolicies = "-dsPublish^1~2,certificate file^4~3"
    CommandItem.ExclusiveList = "-certificate file-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         DS CDP container CN
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "DS CDP container CN"
    ' Depends on CRL file by DisplayName, as DS CDP object CN does.
    CommandItem.DependencyPolicies = "CRL file^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         DS CDP object CN
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "DS CDP object CN"
    ' Same single dependency as DS CDP container CN.
    CommandItem.DependencyPolicies = "CRL file^1~2"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Backup Directory / PFX File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Backup Directory / PFX File"
    ' -restorekey appears as ^13~24 here but as ^14~24 in the -f entry, so pairs cannot be copied
    ' from one item to another unchecked.
    CommandItem.DependencyPolicies = "-restorekey^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
    CommandItem.AutoQuote = True
    ' Same description|pattern filter format. It pairs with FileOpen_Folder because the label
    ' accepts either a backup directory or a PFX file.
    CommandItem.FileFilterString = "PFX files(*.pfx)|*.pfx"
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Backup Directory
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Backup Directory"
    ' Five operations, all with ^13~24.
    CommandItem.DependencyPolicies = "-restoredb^13~24,-restore^13~24,-backupkey^13~24,-backupdb^13~24,-backup^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' A Folder browser, unlike the previous item's FileOpen_Folder. The five operations here all
    ' take a directory.
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         incremental
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Incremental backup only"
    CommandItem.Switch = "incremental"
    ' Unlike most items, AutoQuote is not set here; keeplog and reusekeys are the other checkboxes
    ' left without it.
    CommandItem.DependencyPolicies = "-backupdb^14~24,-backup^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         keeplog
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "preserve database log files"
    CommandItem.Switch = "keeplog"
    ' Same two backup operations as incremental.
    CommandItem.DependencyPolicies = "-backupdb^14~24,-backup^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         RowId / Date
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "RowId / Date"
    ' -deleterow with ^13~24; the object dropdown below carries ^14~24 for the same operation.
    CommandItem.DependencyPolicies = "-deleterow^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         object
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "object"
    CommandItem.DependencyPolicies = "-deleterow^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' Values are single words. ext, attrib and crl recur in the display and table dropdowns.
    SetComboBoxData(CommandItem.ComboBoxItems, "Failed and pending requests", "request", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "expired or revoked certificates", "cert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Extension table", "ext", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Attribute table", "attrib", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CRL table", "crl", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         display
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "display"
    CommandItem.DependencyPolicies = "-view^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' Seven values, the last three shared with object and table.
    SetComboBoxData(CommandItem.ComboBoxItems, "Request queue", "queue", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Issued or revoked certificates, plus failed requests", "log", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Failed requests", "logfail", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Revoked certificates", "revoked", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Extension table", "ext", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Attribute table", "attrib", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CRL table", "crl", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         table
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "table"
    CommandItem.DependencyPolicies = "-schema^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' Three values, all shared with object and display.
    SetComboBoxData(CommandItem.ComboBoxItems, "Extension table", "ext", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Attribute table", "attrib", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CRL table", "crl", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Reuse keys
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Reuse Keys"
    CommandItem.Switch = "reusekeys"
    ' Reuse Keys and Machine\Parent CA Name both depend on -renewcert with ^14~24.
    CommandItem.DependencyPolicies = "-renewcert^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Machine\Parent CA Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Machine\Parent CA Name"
    CommandItem.DependencyPolicies = "-renewcert^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         CA Certificate File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "CA Certificate file"
    ' Names CRL to verify and Certificate to verify by DisplayName, with different pairs, plus the
    ' -installcert operation.
    CommandItem.DependencyPolicies = "CRL to verify^13~24,Certificate to verify^1~2,-installcert^1~2"
    ' republish is the Switch of the republish checkbox, which depends on -crl. The other two
    ' names are the DisplayNames of the verify policy lists, which exclude this item in return.
    CommandItem.ExclusiveList = "republish-Application Policy List-Issuance Policy List-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Issued Certiifcate File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Issued Certificate File"
    CommandItem.DependencyPolicies = "CRL to verify^1~2"
    ' Issued Certificate File and Delta CRL File exclude each other, and both depend on CRL to
    ' verify.
    CommandItem.ExclusiveList = "-Delta CRL File-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Delta CRL File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Delta CRL File"
    CommandItem.DependencyPolicies = "CRL to verify^1~2"
    ' Mirror of Issued Certificate File's exclusion.
    CommandItem.ExclusiveList = "-Issued Certificate File-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Crossed CA Certificate file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Crossed CA Certificate file"
    CommandItem.DependencyPolicies = "Certificate to verify^1~2"
    ' Excludes the two policy lists, which exclude this item in return.
    CommandItem.ExclusiveList = "-Application Policy List-Issuance Policy List-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         new CRL validity period(dd:hh)
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "new CRL validity period(dd:hh)"
    ' Days and hours as dd:hh; seven days with no extra hours is 07:00.
    CommandItem.DependencyPolicies = "-crl^14~24"
    ' republish is the bare Switch of the next item. That item's list names this one by its
    ' DisplayName, which has no space before the opening parenthesis, unlike the -sign validity
    ' label.
    CommandItem.ExclusiveList = "republish-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         republish
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "republish most recent CRLs"
    CommandItem.Switch = "republish"
    CommandItem.DependencyPolicies = "-crl^14~24"
    ' The text matches the DisplayName of the item above, new CRL validity period(dd:hh),
    ' including the absence of a space before the parenthesis.
    CommandItem.ExclusiveList = "-new CRL validity period(dd:hh)-"
    CommandItem.InputControlType = InputControlTypeEnum.CheckBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         CA Certificate chain File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Output CA Certificate chain File"
    ' -ca.chain with ^13~24; the renewal index item names it with ^14~24.
    CommandItem.DependencyPolicies = "-ca.chain^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         CA Certificate File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Output CA Certificate File"
    ' -ca.cert with ^13~24, paired with the chain output above.
    CommandItem.DependencyPolicies = "-ca.cert^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         renewal index
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "renewal index"
    ' Shared by -ca.cert and -ca.chain.
    CommandItem.DependencyPolicies = "-ca.cert^14~24,-ca.chain^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         property to display
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "property to display"
    ' -cainfo only; index / error code follows this item's DisplayName.
    CommandItem.DependencyPolicies = "-cainfo^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' * stands for all properties, the same symbol the URL / CRL / All dropdown uses for all
    ' cached URLs.
    SetComboBoxData(CommandItem.ComboBoxItems, "All", "*", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Advanced Server", "ads", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Backward cross cert", "cross-", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Backward cross cert", "crossstate-", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Base CRL", "CRL", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA type", "type", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA info", "info", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA name", "name", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA cert count", "certcount", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA exchange cert count", "xchgcount", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA certificate", "cert", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA cert chain", "certchain", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA exchange certificate", "xchg", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA exchange cert chain", "xchgchain", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA exchange cert chain with CRLs", "xchgcrlchain", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA cert chain with CRLs", "certcrlchain", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA certificate state", "certstate", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA certificate version", "certversion", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA cert verify status", "certstatuscode", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CRL", "crlstate", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CRL Publish Status", "crlstatus", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delta CRL Publish Status", "deltacrlstatus", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Delta CRL", "deltacrl", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "DNS Name", "dns", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Error message text", "error1", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Error message text and error code", "error2", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Exit module count", "exitcount", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Exit module description", "exit", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "File version", "file", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Forward cross cert", "crossstate+", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Forward cross cert", "cross+", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "KRA cert count", "kracount", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "KRA cert used count", "kraused", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "KRA certificate", "krastate", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "KRA cert", "kra", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Maximum CA PropId", "propidmax", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Parent CA", "parent", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Policy module description", "policy", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Product version", "product", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Role Separation", "role", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Sanitized CA name", "sanitizedname", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Sanitized CA short name (DS name)", "dsname", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Shared folder", "sharedfolder", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Templates", "templates", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         index / Error code
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "index / error code"
    ' Depends on property to display by DisplayName, not on -cainfo directly.
    CommandItem.DependencyPolicies = "property to display^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Serial Number(s)
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Serial Number(s)"
    CommandItem.ExclusiveList = "-certificate hash-"
    ' Depends on -revoke and -isvalid with different pairs; certificate hash depends on -isvalid
    ' only. The two items name each other with ^4~0 and exclude each other.
    CommandItem.DependencyPolicies = "-revoke^13~24,-isvalid^14~24,certificate hash^4~0"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         certificate hash
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "certificate hash"
    ' -isvalid only; IsRequired, like Serial Number(s).
    CommandItem.DependencyPolicies = "-isvalid^14~24,Serial Number(s)^4~0"
    CommandItem.ExclusiveList = "-Serial Number(s)-"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.IsRequired = True
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         reason
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "reason"
    ' -revoke only, with ^14~24, while Serial Number(s) carries ^13~24 for -revoke.
    CommandItem.DependencyPolicies = "-revoke^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    ' The value strings are independent of the running combo index. The codes run 0 to 6, then 8,
    ' then -1 for Unrevoke, with no entry for 7.
    SetComboBoxData(CommandItem.ComboBoxItems, "no specified reason (default)", "0", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Key Compromise", "1", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "CA Compromise", "2", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Affiliation Changed", "3", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Superseded", "4", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Cessation of Operation", "5", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Certificate Hold", "6", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Remove From CRL", "8", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "Unrevoke", "-1", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Request ID
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Request ID"
    ' Four pending-request operations, all with ^13~24.
    CommandItem.DependencyPolicies = "-resubmit^13~24,-setextension^13~24,-deny^13~24,-setattributes^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         extension name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "extension name"
    ' extension name, flags and the value item below all depend on -setextension only.
    CommandItem.DependencyPolicies = "-setextension^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         flags
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "flags"
    CommandItem.DependencyPolicies = "-setextension^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.ComboBox
    IncrementComboIndex(True, True)
    SetComboBoxData(CommandItem.ComboBoxItems, "recommended", "0", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "critical", "1", IncrementComboIndex(False, False))
    SetComboBoxData(CommandItem.ComboBoxItems, "disable", "2", IncrementComboIndex(False, False))
    ' 3 is the sum of 1 (critical) and 2 (disable), matching its label. 0 is the recommended
    ' setting with neither.
    SetComboBoxData(CommandItem.ComboBoxItems, "make critical and disable", "3", IncrementComboIndex(False, False))
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         long / date / string / @ in File
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "long / date / string / @ in file"
    CommandItem.DependencyPolicies = "-setextension^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    ' FileOpen lets the value be picked as a file for the @ form in the label.
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         attribute string
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "attribute string"
    ' -setattributes only.
    CommandItem.DependencyPolicies = "-setattributes^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         File Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "file Name"
    ' -asn with ^13~24 and -dump with ^14~24.
    CommandItem.DependencyPolicies = "-asn^13~24,-dump^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         input file Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "input file Name"
    ' input file Name and output file Name share -decodehex, -decode and -encode. -hashfile is
    ' only here and -getcrl only on the output item.
    CommandItem.DependencyPolicies = "-hashfile^13~24,-decodehex^13~24,-decode^13~24,-encode^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         output File Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "output file Name"
    ' FileSave, unlike the input item's FileOpen.
    CommandItem.DependencyPolicies = "-getcrl^13~24,-decodehex^13~24,-decode^13~24,-encode^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         index
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "index"
    ' -getcrl only. delta below also names -crl.
    CommandItem.DependencyPolicies = "-getcrl^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         delta
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "delta"
    CommandItem.DependencyPolicies = "-getcrl^14~24,-crl^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         type
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "type"
    ' -decodehex only.
    CommandItem.DependencyPolicies = "-decodehex^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Certificate Store Name
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate Store Name"
    ' -delstore is ^13~24 here and ^14~24 in -enterprise, showing again that pairs differ per
    ' item.
    CommandItem.DependencyPolicies = "-viewdelstore^14~24,-viewstore^14~24," & _
                                     "-repairstore^13~24,-verifystore^13~24," & _
                                     "-delstore^13~24,-store^14~24," & _
                                     "-addstore^13~24"

    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True

    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Certificate ID / CRL match token
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate ID / CRL match token"
    ' -delstore is ^13~24 here while the other four store operations are ^14~24.
    CommandItem.DependencyPolicies = "-viewdelstore^14~24,-viewstore^14~24," & _
                                     "-verifystore^14~24,-delstore^13~24," & _
                                     "-store^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True

    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Certificate IDs / CRL match tokens
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate IDs / CRL match tokens"
    ' -repairstore only. The Property INF item that follows carries ^14~24 for the same operation.
    CommandItem.DependencyPolicies = "-repairstore^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         Property INF File / SDDL Security Descriptor
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Property INF File / SDDL Security Descriptor"
    CommandItem.DependencyPolicies = "-repairstore^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' ++++++++++++++++++++++++++++++
    '         output file
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "output file"
    ' Three dump operations; FileSave for the written file.
    CommandItem.DependencyPolicies = "-viewdelstore^14~24,-viewstore^14~24,-store^14~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem


    ' ++++++++++++++++++++++++++++++
    '         Certificate/CRL file to add to store
    ' ++++++++++++++++++++++++++++++
    CommandItem = InitializeMyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' item attributes
    CommandItem.DisplayName = "Certificate/CRL file to add to store"
    ' -addstore only, with ^13~24 as in Certificate Store Name.
    CommandItem.DependencyPolicies = "-addstore^13~24"
    CommandItem.InputControlType = InputControlTypeEnum.TextBox
    CommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
    CommandItem.AutoQuote = True
    CommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from
    ' a DB click or RETURN press
    CommandItem.SyntaxPosition = CurrentSyntaxPosition

    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' +++++++++++++++++++++++++++++++++++++++++++++++++++++
    ' add the help item
    ' +++++++++++++++++++++++++++++++++++++++++++++++++++++
    CommandItem = New MyCommandItem()
    ' Calculate item count
    CurrentItemZeroBasedIndex += 1
    ' Help takes the last position, the start value plus 119; with a start value of 40 that is
    ' 159.
    CurrentSyntaxPosition += 1
    ' item attributes
    CommandItem.Index = CurrentItemZeroBasedIndex
    ' Starts from New MyCommandItem() rather than InitializeMyCommandItem(), so none of that
    ' helper's settings apply. It also sets no InputControlType or DependencyPolicies.
    CommandItem.DisplayName = "Help"
    CommandItem.Switch = "-?"
    ' ExecuteOnDBLClick is set on this item only.
    CommandItem.ExecuteOnDBLClick = True
    ' The only item using globalHelpItemBackgroundColoR_; every other item uses the group 1 color.
    CommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
    ' IsHelpItem is set on this item only.
    CommandItem.IsHelpItem = True
    ' Declare the index in the whole command item collection
    ' This is used to tell which item to execute from command line
    ' via the Batch/Command line entry 
    ' or
    ' a DB click or RETURN press from the item index of the
    ' list of items
    CommandItem.SyntaxPosition = CurrentSyntaxPosition
    ' Add the command item properties created above to the list
    ' of existing command items
    ReDim Preserve ResultingCommandItems.Item(CurrentItemZeroBasedIndex)
    ' Add newly created item to the List of defined items, an array
    ResultingCommandItems.Item(CurrentItemZeroBasedIndex) = CommandItem

    ' Count is the last zero-based index plus one. The Help item sits at index 118, so Count is
    ' 119, which is also the length the last ReDim Preserve gave the Item array.
    ResultingCommandItems.Count = CurrentItemZeroBasedIndex + 1

    Return ResultingCommandItems
End Function ' InitializeCertUtilData
End Module
