''' <summary>
''' Builds the ordered list of option entries for a main-mode rule command. Each entry pairs a
''' display name with the switch text it contributes, an input control kind and, for combo boxes, a
''' list of choices with their own switch text. The one function creates each entry with
''' InitializeMyCommandItem, fills it, and appends it by growing the collection's Item array one
''' slot at a time, so every entry's Index equals its array position. Two counters run through the
''' whole function: index picks the slot, and italic, kept five above it, becomes SyntaxPosition.
''' The certificate sub-options appear three times, and DependencyPolicies ties each copy to its
''' parent CA-name entry; a help entry closes the list and Count is set last.
''' </summary>
Module Advfirewall_MainMode_AddRule
    ''' <summary>
    ''' Returns 47 entries at indices 0 through 46, the last being help. Apart from the helpers it
    ''' calls, it reads only the shared background colour values and the shared yesNoCombO_ list, so
    ''' calling it again rebuilds the same list.
    ''' </summary>
    Public Function InitializeAdvfirewallMainModeAddRuleData() As MyCommandItemCollection
        ' x starts as Nothing, yet its fields are assigned directly below, so this code depends on
        ' MyCommandItemCollection being a value type whose Nothing is a usable default instance. o
        ' is reused for every entry and replaced by InitializeMyCommandItem before each one is
        ' filled.
        Dim o As MyCommandItem, x As MyCommandItemCollection = Nothing
        ' index starts at -1 and is raised before each entry, so the first entry lands at 0.
        ' italic starts at 4 and rises in step, so SyntaxPosition is always index plus 5: Name
        ' gets index 0 and position 5, and help gets index 46 and position 51.
        Dim index As Integer = -1, italic As Integer = 4
        ' The two pairs of Boolean constants are used only as arguments to IncrementComboIndex, so
        ' each call states by name which flag it passes.
        Const dependencyPolicies = True
        Const noDependencyPolicies = False
        Const firstIsDefault = True
        Const firstIsNotDefault = False
        ' Indented is written to ListviewDisplaynameIndentation on every certificate sub-option
        ' and on no top-level entry, which shows each sub-option beneath the entry it depends on.
        Const Indented = 1

        ' These collection-level settings are written once, before any entry exists.
        ' CurrentlySelectedItemIndex starts at -1, below the 0-based range that the entry indices
        ' use.
        x.ExtractDataOfSelectedItemOnly = False
        x.IsEndOfBranch = True
        x.CurrentlySelectedItemIndex = -1

        o = Nothing

        '///
        '/// Text box getters
        '///

        index += 1
        ' Every entry follows the same order: raise both counters, take a fresh item, set Index,
        ' fill it, set SyntaxPosition, grow Item by one with ReDim Preserve and store it.
        ' Inserting, removing or reordering an entry shifts the index and SyntaxPosition of every
        ' later one.
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Name and the security-method combo are the only two entries marked IsRequired. Name is
        ' also one of only three entries with AutoQuote, alongside key lifetime and description.
        o.DisplayName = "Name"
        o.Switch = "name="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        o.SyntaxPosition = italic
        ' ReDim Preserve resizes Item to index + 1 slots and keeps the earlier entries, so after
        ' the store the array holds exactly the entries built so far. Here that is one slot.
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 1, SyntaxPosition 6. Its choices are the Diffie-Hellman groups, the ECDH curves,
        ' the ciphers and hashes, and a default.
        o.DisplayName = "Main mode security methods"
        o.Switch = "mmsecmethods="
        o.InputControlType = InputControlTypeEnum.ComboBox
        o.IsRequired = True

        ' Fourteen choices follow, so the array gets upper bound 13 and Count is set to 14. Adding
        ' or removing a choice means changing both numbers together.
        ReDim o.ComboBoxItems.Item(13)
        o.ComboBoxItems.Count = 14

        ' This call's result is discarded. It is made before the first slot is written for every
        ' combo box whose slots come from IncrementComboIndex, because those slots are chosen by
        ' that helper rather than by literals, so the choices below must stay in this order.
        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        ' SUPPORTED COMMAND     
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "DHGroup1"
        ' Each choice calls IncrementComboIndex twice, once for DisplayName and once for Switch.
        ' The two lines of a choice must stay adjacent and in this order so the pair is written
        ' through the same sequence the priming call began.
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "dhgroup1"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "DHGroup2"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "dhgroup2"

        ' The choices run in a fixed order: the four DH groups, the two ECDH curves, then DES, the
        ' AES variants, the SHA hashes and finally Default. Inserting one in the middle moves the
        ' slot of every later choice.
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "DHGroup14"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "dhgroup14"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "DHGroup24"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "dhgroup24"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "ECDHP256"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "ecdhp256"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "ECDHP384"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "ecdhp384"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "DES"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "des"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "AES128"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "aes128"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "AES192"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "aes192"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "AES256-MD5"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "aes256-md5"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "SHA1"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "sha1"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "SHA256"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "sha256"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "SHA384"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "sha384"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Default"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "default"

        ' Every entry up to this combo uses the group 1 background. From the auth1 combo onward,
        ' group 2 marks the authentication entries until the Type entry switches back.
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 2. This entry builds its own Yes/No pair through SetComboBoxData, whereas Enable
        ' further down reuses the shared yesNoCombO_ list.
        o.DisplayName = "MM forced H"
        o.Switch = "mmforcedh="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' Unlike the security-method list, ComboBoxItems is not sized in this code before
        ' SetComboBoxData is called, and each slot index comes straight from the
        ' IncrementComboIndex call passed as the last argument.
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        ' noDependencyPolicies is passed here instead of dependencyPolicies, and firstIsNotDefault
        ' replaces the omitted first argument. These are the only differences from the calls that
        ' index ComboBoxItems directly.
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 3, SyntaxPosition 8. This is a free text box with AutoQuote set, like Name and
        ' Description, but it is not required.
        o.DisplayName = "MM key lifetime"
        o.Switch = "mmkeylifetime="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 4. Description is the last of the three AutoQuote entries; no later text box sets
        ' AutoQuote.
        o.DisplayName = "Description"
        o.Switch = "description="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "Enable"
        o.Switch = "enable="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Enable assigns the shared yesNoCombO_ list instead of building its own choices. The
        ' three health-cert entries later assign the same shared list.
        o.ComboBoxItems = yesNoCombO_
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "Profile"
        o.Switch = "profile="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' Five profile choices, so upper bound 4 and Count 5. The display text marks Any as the
        ' default, while its switch text is just any.
        ReDim o.ComboBoxItems.Item(4)
        o.ComboBoxItems.Count = 5

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        ' SUPPORTED COMMAND     
        ' [<profile=[any|   ' Any network location (default)
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Any (default)"
        ' Any, Domain, Private, Public and Current fill the five slots through the same
        ' IncrementComboIndex sequence primed just above.
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "any"

        ' [domain|       ' Domain network location (connected to authenticated enterprise network)
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Domain"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "domain"

        ' [private|      ' Private network location (home or work unmanaged small network)
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Private"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "private"

        ' [public|       ' Public network location (coffee shop, airport, etc.)
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Public"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "public"


        ' [current]]>
        ' Current Network
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Current"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "current"

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 7. Only the Any form of this endpoint is offered; the other forms in the syntax
        ' note above are left out.
        o.DisplayName = "End Point 1"
        o.Switch = "endpoint1="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' A single slot is sized and filled at literal index 0, so no IncrementComboIndex priming
        ' call is made for this list.
        ReDim o.ComboBoxItems.Item(0)
        o.ComboBoxItems.Count = 1

        ' [<endpoint1=[any
        ' NOT SUPPORTED BY NOS  |$IP/mask|$range|hash:…|{guid:…|rsa:…|cert:...}]
        o.ComboBoxItems.Item(0).DisplayName = "Any"
        o.ComboBoxItems.Item(0).Switch = "any"

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 8. This combo offers six choices against one for End Point 1.
        o.DisplayName = "End Point 2"
        o.Switch = "endpoint2="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' Six choices are written at literal slots 0 to 5, matching upper bound 5 and Count 6. No
        ' slot comes from IncrementComboIndex, so no priming call is needed here either.
        ReDim o.ComboBoxItems.Item(5)
        o.ComboBoxItems.Count = 6

        ' [<endpoint2=[any
        ' NOT SUPPORTED BY NOS  |defaultgateway|dhcp|dns|localsubnet|wins|$IP/mask|$range|hash:…|{guid:…|rsa:…|cert:…}]>
        o.ComboBoxItems.Item(0).DisplayName = "Any"
        o.ComboBoxItems.Item(0).Switch = "any"

        o.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        o.ComboBoxItems.Item(1).Switch = "defaultgateway"

        o.ComboBoxItems.Item(2).DisplayName = "DHCP"
        o.ComboBoxItems.Item(2).Switch = "dhcp"

        o.ComboBoxItems.Item(3).DisplayName = "DNS"
        o.ComboBoxItems.Item(3).Switch = "dns"

        o.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        o.ComboBoxItems.Item(4).Switch = "localsubnet"

        o.ComboBoxItems.Item(5).DisplayName = "WINS"
        o.ComboBoxItems.Item(5).Switch = "wins"

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 9, SyntaxPosition 14. This is the first entry drawn with the group 2 background.
        o.DisplayName = "Authentication 1"
        o.Switch = "auth1="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' Seven authentication methods, so upper bound 6 and Count 7. Five are set before the
        ' syntax notes and the last two after them, all through the one IncrementComboIndex
        ' sequence primed next.
        ReDim o.ComboBoxItems.Item(6)
        o.ComboBoxItems.Count = 7

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Anonymous"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "anonymous"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer Cert"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computercert"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer Kerberos"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computerkerb"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer Cert ECDSAP 256"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computercertecdsap256"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer Cert ECDSAP 384"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computercertecdsap384"

        '  [<auth1=[<anonymous [certmapping:<yes [excludecaname:<yes | no>]>]]
        ' [<computercert [certmapping:<yes [excludecaname:<yes | no>] [catype:[<root | intermediate>]] [certhash:<$hash>]
        ' [followrenewal:<yes | no>]

        ' [<auth1=[<computerkerb [kerbproxy:yes]
        ' [<auth1=[<computerntlm | 
        '[<auth1=[<computerpsk [auth1psk=$key]>

        ' certeku:$eku] [certname:<$name | author | subject] 
        ' [certnametype:[<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]]]

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer NTLM"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computerntlm"

        ' Computer PSK is the seventh choice and fills the last slot of the array sized above.
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Computer PSK"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "computerpsk"

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "Authentication 1 PSK"
        ' auth1psk= is its own top-level text entry, with no DependencyPolicies or indentation,
        ' rather than a sub-option of the auth1 combo.
        o.Switch = "auth1psk="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "Authentication 1 kerb proxy fully-qualified DNS name"
        ' Index 11. The Kerberos proxy name and the CA name that follows are plain text entries
        ' without AutoQuote.
        o.Switch = "auth1kerbproxyfqdn="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "Authentication 1 CA name"
        ' auth1ca=, index 12, is the parent of the next nine indented entries. Each of their
        ' DependencyPolicies strings begins with this same switch text, so renaming this switch
        ' means updating all nine strings as well.
        o.Switch = "auth1ca="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '  [<auth1=[<anonymous [certmapping:<yes [excludecaname:<yes | no>]>]>]
        '  [<computercert [certmapping:<yes [excludecaname:<yes | no>]


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "certificate mapping"
        ' Sub-option switches end with a colon rather than an equals sign, following the syntax
        ' quoted in the comments. This certificate-mapping entry is index 13, the first child of
        ' auth1ca.
        o.Switch = "certmapping:"
        ' All nine sub-options in this block carry this identical dependency string, so a change
        ' to the rule has to be made in every one of them.
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Each Yes/No sub-option repeats the priming call and two SetComboBoxData calls, so it
        ' gets its own two-choice list rather than the shared yesNoCombO_.
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '           [excludecaname:<yes 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 14. This entry has the same Yes/No build as certificate mapping and the same
        ' parent.
        o.DisplayName = "exclude CA name"
        o.Switch = "excludecaname:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[catype:[<root 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 15. Root and Intermediate are the only CA types offered, added in that order.
        o.DisplayName = "CA type"
        o.Switch = "catype:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Root", "root", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Intermediate", "intermediate", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[certhash:<$hash>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 16. Certificate hash is one of three text-box sub-options in each certificate
        ' block, with certificate EKU and certificate name; the other six are combo boxes.
        o.DisplayName = "certificate hash"
        o.Switch = "certhash:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ConcatenateTextValueToPrevText = True
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[followrenewal:<yes | no>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 17. This is the last Yes/No sub-option of the auth1ca block.
        o.DisplayName = "follow renewal"
        o.Switch = "followrenewal:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certeku:$eku]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 18. Like the other text-box sub-options, it takes its value as typed text with no
        ' choice list.
        o.DisplayName = "certificate EKU"
        o.Switch = "certeku:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certname:<$name | author | subject]


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 19. Certificate name is a free text box, although the syntax note also lists the
        ' fixed words author and subject.
        o.DisplayName = "certificate name"
        o.Switch = "certname:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '       [certnametype:[<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 20. Six name types are added through SetComboBoxData in the order the syntax note
        ' lists them.
        o.DisplayName = "certificate name type"
        o.Switch = "certnametype:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectCN", "subjectcn", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectOU", "subjectou", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectO", "subjecto", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))


        SetComboBoxData(o.ComboBoxItems, "SubjectDC", "subjectdc", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certcriteriatype:[selection | validation | both]]]]]]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 21. The three criteria types complete the nine sub-options of the auth1ca block.
        o.DisplayName = "certificate criteria type"
        o.Switch = "certcriteriatype:"
        o.DependencyPolicies = "auth1ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Selection", "selection", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Validation", "validation", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Both", "both", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 22. This health-cert entry is top level, with no indentation and no dependency
        ' string, and it assigns the shared yes/no list.
        o.DisplayName = "Authentication 1 Health Cert"
        o.Switch = "auth1healthcert="
        o.InputControlType = InputControlTypeEnum.ComboBox
        o.ComboBoxItems = yesNoCombO_

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [auth1ecdsap256ca] 
        '        [certmapping:<yes | no>]
        '                [excludecaname:<yes | no>
        '                [catype:<root | intermediate> [certhash:<$hash> 
        '                [followrenewal:<yes | no>]
        '                [certeku:$eku] [certname:<$name | author | subject]     
        '                [certnametype:<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]  
        '                [certcriteriatype:<selection | validation | both>]
        '       [auth1ecdsap256healthcert:<yes | no>] 
        '        [auth1ecdsap384ca] 
        '        [certmapping:<yes | no>]
        '                [excludecaname:<yes | no>
        '                [catype:<root | intermediate> [certhash:<$hash> 
        '                [followrenewal:<yes | no>]
        '                [certeku:$eku] [certname:<$name | author | subject]     
        '                [certnametype:<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]  
        '                [certcriteriatype:<selection | validation | both>]
        '       [auth1ecdsap256healthcert:<yes | no>] 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' auth1ecdsap256ca=, index 23, starts the second copy of the certificate block. The nine
        ' entries that follow, indices 24 to 32, match the auth1ca set field for field and differ
        ' only in the parent switch named by DependencyPolicies.
        o.DisplayName = "Authentication 1 ECDSAP256 CA name"
        o.Switch = "auth1ecdsap256ca="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "certificate mapping"
        o.Switch = "certmapping:"
        ' The dependency string now names auth1ecdsap256ca. Copying an entry between blocks
        ' without changing this string would tie it to the wrong parent.
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '           [excludecaname:<yes 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 25. Same Yes/No build as index 14, but under the ECDSAP 256 parent.
        o.DisplayName = "exclude CA name"
        o.Switch = "excludecaname:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[catype:[<root 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 26. CA type choices for the second block, again Root then Intermediate.
        o.DisplayName = "CA type"
        o.Switch = "catype:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Root", "root", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Intermediate", "intermediate", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[certhash:<$hash>] 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 27. Text-box certificate hash for the ECDSAP 256 parent.
        o.DisplayName = "certificate hash"
        o.Switch = "certhash:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '                [followrenewal:<yes | no>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 28. Yes/No follow-renewal choice for the ECDSAP 256 parent.
        o.DisplayName = "follow renewal"
        o.Switch = "followrenewal:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certeku:$eku]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 29. Text-box certificate EKU for the ECDSAP 256 parent.
        o.DisplayName = "certificate EKU"
        o.Switch = "certeku:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certname:<$name | author | subject]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 30. Text-box certificate name for the ECDSAP 256 parent.
        o.DisplayName = "certificate name"
        o.Switch = "certname:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '       [certnametype:[<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 31. The same six name types in the same order as at index 20.
        o.DisplayName = "certificate name type"
        o.Switch = "certnametype:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectCN", "subjectcn", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectOU", "subjectou", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectO", "subjecto", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))


        SetComboBoxData(o.ComboBoxItems, "SubjectDC", "subjectdc", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certcriteriatype:[selection | validation | both]]]]]]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 32, the last child of auth1ecdsap256ca.
        o.DisplayName = "certificate criteria type"
        o.Switch = "certcriteriatype:"
        o.DependencyPolicies = "auth1ecdsap256ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Selection", "selection", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Validation", "validation", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Both", "both", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 33 closes the ECDSAP 256 group; like index 22, it is top level and assigns the
        ' shared yes/no list.
        o.DisplayName = "Authentication 1 ECDSAP 256 Health Cert"
        o.Switch = "auth1ecdsap256healthcert="
        o.InputControlType = InputControlTypeEnum.ComboBox
        o.ComboBoxItems = yesNoCombO_

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [auth1ecdsap384ca] 
        '        [certmapping:<yes | no>]
        '                [excludecaname:<yes | no>
        '                [catype:<root | intermediate> [certhash:<$hash> 
        '                [followrenewal:<yes | no>]
        '                [certeku:$eku] [certname:<$name | author | subject]     
        '                [certnametype:<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]  
        '                [certcriteriatype:<selection | validation | both>]
        '       [auth1ecdsap256healthcert:<yes | no>] 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' auth1ecdsap384ca=, index 34, heads the third copy of the nine sub-options at indices 35
        ' through 43, each of which names this switch in DependencyPolicies.
        o.DisplayName = "Authentication 1 ECDSAP 384 CA name"
        o.Switch = "auth1ecdsap384ca="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        o.DisplayName = "certificate mapping"
        o.Switch = "certmapping:"
        ' Every child in this block must carry the auth1ecdsap384ca string; the block's structure
        ' is otherwise identical to the two before it.
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '           [excludecaname:<yes 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 36. Same Yes/No build as indices 14 and 25.
        o.DisplayName = "exclude CA name"
        o.Switch = "excludecaname:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [catype:[<root 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 37. CA type choices for the third block.
        o.DisplayName = "CA type"
        o.Switch = "catype:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Root", "root", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Intermediate", "intermediate", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [[certhash:<$hash>] 

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 38. Text-box certificate hash for the ECDSAP 384 parent.
        o.DisplayName = "certificate hash"
        o.Switch = "certhash:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '                [followrenewal:<yes | no>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 39. Yes/No follow-renewal choice for the ECDSAP 384 parent.
        o.DisplayName = "follow renewal"
        o.Switch = "followrenewal:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox
        IncrementComboIndex(firstIsDefault, dependencyPolicies)
        SetComboBoxData(o.ComboBoxItems, "Yes", "yes", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        SetComboBoxData(o.ComboBoxItems, "No", "no", IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certeku:$eku]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 40. Text-box certificate EKU for the ECDSAP 384 parent.
        o.DisplayName = "certificate EKU"
        o.Switch = "certeku:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certname:<$name | author | subject]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 41. Text-box certificate name for the ECDSAP 384 parent.
        o.DisplayName = "certificate name"
        o.Switch = "certname:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.ConcatenateTextValueToPrevText = True
        o.InputControlType = InputControlTypeEnum.TextBox
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '       [certnametype:[<subjectaltdns | subjectaltemail | subjectcn | subjectou | subjecto | subjectdc>]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 42. The six name types once more, in the same order as at indices 20 and 31.
        o.DisplayName = "certificate name type"
        o.Switch = "certnametype:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectCN", "subjectcn", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectOU", "subjectou", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "SubjectO", "subjecto", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))


        SetComboBoxData(o.ComboBoxItems, "SubjectDC", "subjectdc", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        '        [certcriteriatype:[selection | validation | both]]]]]]

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 43, the last indented entry in the list.
        o.DisplayName = "certificate criteria type"
        o.Switch = "certcriteriatype:"
        o.DependencyPolicies = "auth1ecdsap384ca=^1~2"
        o.ListviewDisplaynameIndentation = Indented
        o.InputControlType = InputControlTypeEnum.ComboBox

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        SetComboBoxData(o.ComboBoxItems, "Selection", "selection", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Validation", "validation", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))

        SetComboBoxData(o.ComboBoxItems, "Both", "both", _
                            IncrementComboIndex(firstIsNotDefault, noDependencyPolicies))
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o

        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 44, the last entry drawn with the group 2 background.
        o.DisplayName = "Authentication 1 ECDSAP 384 Health Cert"
        o.Switch = "auth1ecdsap384healthcert="
        o.InputControlType = InputControlTypeEnum.ComboBox
        o.ComboBoxItems = yesNoCombO_
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        index += 1
        italic += 1
        o = InitializeMyCommandItem()
        o.Index = index

        ' Index 45, SyntaxPosition 50. Type switches back to the group 1 background.
        o.DisplayName = "Type"
        o.Switch = "type="
        o.InputControlType = InputControlTypeEnum.ComboBox

        ' Two choices, so upper bound 1 and Count 2. The display text marks Static as the default,
        ' yet Dynamic is written first.
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2

        IncrementComboIndex(firstIsDefault, dependencyPolicies)

        ' SUPPORTED COMMAND
        ' [<type=[<dynamic | static>] 
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Dynamic"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "dynamic"

        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).DisplayName = "Static (default)"
        o.ComboBoxItems.Item(IncrementComboIndex(, dependencyPolicies)).Switch = "static"

        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_


        o.SyntaxPosition = italic
        ReDim Preserve x.Item(index)
        x.Item(index) = o


        ''///////////////////
        '' Help
        ''///////////////////
        Dim helpItem As MyCommandItem = Nothing
        ' The help entry starts from a default MyCommandItem rather than from
        ' InitializeMyCommandItem, so only the fields set here differ from the type's defaults.
        ' The shared counters still number it, giving index 46 and SyntaxPosition 51.
        index += 1
        italic += 1
        helpItem.Index = index

        helpItem.DisplayName = "Help"
        ' Help uses the switch /? and sets ExecuteOnDBLClick and IsHelpItem. It sets no input
        ' control type and no ConcatenateTextValueToPrevText, unlike every entry before it.
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True

        helpItem.SyntaxPosition = italic
        ' Help is appended the same way as the other entries, so it is always the final element of
        ' Item.
        ReDim Preserve x.Item(index)
        x.Item(index) = helpItem

        '/// List all the items
        x.Count = index + 1

        ' Count was set just above from the last index after every entry was stored, 46 + 1 = 47,
        ' so it matches the length of the Item array. The collection is returned by assigning it
        ' to the function name.
        InitializeAdvfirewallMainModeAddRuleData = x

    End Function

End Module
