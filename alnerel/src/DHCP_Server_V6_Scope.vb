Imports System


Module DHCP_Server_V6_Scope
    ''' <summary>
    ''' Syntax position of the target scope in the v6 scope commands (server 4, scope 7, command
    ''' 8); the values of a command follow from 10 on.
    ''' </summary>
    Public Const LastSyntaxIndex As Integer = 7

    '--------------------------------
    ' Command
    '--------------------------------


    Public Function InitializeNetshDHCPServerV6ScopeData() As MyCommandItemCollection
        ' Builds the top-level menu of DHCP server IPv6 scope commands. Each entry pairs a menu
        ' label with the command text and the list of fields the user fills in for it.
        Dim s As New MyCommandItemCollection

        ' Unlike the parameter lists attached below, which set this to False and mark themselves
        ' as end of branch, this collection is a menu of commands. Only the chosen entry's data is
        ' taken.
        s.ExtractDataOfSelectedItemOnly = True
        ' -1 means no command is selected yet. Valid entries run from 0 to Count - 1.
        s.CurrentlySelectedItemIndex = -1

        ' Starts at -1 so the first "aryIndex += 1" gives 0. Each block below bumps it, grows the
        ' array by one slot with ReDim Preserve (earlier entries are kept) and then fills that new
        ' last slot. Block order is therefore menu order.
        Dim aryIndex As Integer = -1
        Dim kk As Integer
        Dim iMaxValues As Integer

        kk = 0
        ' Every command uses SyntaxPosition 8. In the parameter lists the server takes slot 4, the
        ' scope slot 7, and optional values slot 10 and up. The command switch therefore falls
        ' after the scope and before those values.
        iMaxValues = 8 '1+7

        '1
        aryIndex += 1
        ' The array must be grown before s.Item(aryIndex) is touched. Setting a field first would
        ' go past the upper bound and throw.
        ReDim Preserve s.Item(aryIndex)
        ' DisplayName is only the menu label. The text put into the command is Switch, which holds
        ' both verb and object, for example "add excluderange".
        s.Item(aryIndex).DisplayName = "list"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "list"
        ' Index is copied from the array position. Moving or inserting a block keeps the two in
        ' step without renumbering, so do not hard-code it.
        s.Item(aryIndex).Index = aryIndex
        ' This builder also serves dump, show excluderange, show reservedip, show
        ' preferredlifetime, show validlifetime, show t1, show t2, show lease and show
        ' nameprotection. A change to it shows up under all of them.
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        '1
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "Dump"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "dump"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        '2
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "add exclude range"
        s.Item(aryIndex).Description = "Add a range of exclusion IP addresses to the scope"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues '1+ le nombre de param principaux
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "add excluderange"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeAddExcludeRangeData()

        '3
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "add reserved IP"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "add reservedip"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeAddReservedIPData()

        '4
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "del exclude range"
        s.Item(aryIndex).FullName = "Delete exclude range"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "delete excluderange"
        s.Item(aryIndex).Index = aryIndex
        ' delete excluderange gets its fields from the add excluderange builder, so both commands
        ' offer the same fields.
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeAddExcludeRangeData()

        '5
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "del reserved IP"
        s.Item(aryIndex).FullName = "Delete reserved IP"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "delete reservedip"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDeleteReservedIPData()

        '6 
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "del reserved OV"
        s.Item(aryIndex).FullName = "Delete reserved option value"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "delete reservedoptionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDeleteReservedOVData()

        '6 
        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "del option value"
        s.Item(aryIndex).FullName = "Delete option value"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "delete optionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDeleteOptionValueData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "del lease"
        s.Item(aryIndex).FullName = "Delete lease"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "delete lease"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDeleteLeaseData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show excl range"
        s.Item(aryIndex).FullName = "Show exclude range"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show excluderange"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show scope"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show scope"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show clients"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show clients"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeShowClientsData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show rsv IP"
        s.Item(aryIndex).FullName = "Show reserved IP address"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show reservedip"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show rsv OV"
        s.Item(aryIndex).FullName = "Show reserved option value"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show reservedoptionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeShowReservedOptionValueData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show OV"
        s.Item(aryIndex).FullName = "Show option value"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show optionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeShowOptionValueData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show PL"
        s.Item(aryIndex).FullName = "Show preferred life time"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show preferredlifetime"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show valid LT"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show validlifetime"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show T1"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show t1"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show T2"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show t2"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show lease"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show lease"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show DNS config"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show dnsconfig"
        s.Item(aryIndex).Index = aryIndex
        ' show dnsconfig gets its fields from the delete reservedip builder.
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDeleteReservedIPData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "show NP"
        s.Item(aryIndex).FullName = "Show name protection"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "show nameprotection"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeDumpData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set reserved OV"
        s.Item(aryIndex).FullName = "Set reserved option value"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set reservedoptionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetReservedOptionValueData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set option value"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set optionvalue"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetOptionValueData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set PL"
        s.Item(aryIndex).FullName = "Set preferred life time"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set preferredlifetime"
        s.Item(aryIndex).Index = aryIndex
        ' set validlifetime, set t1 and set t2 below use this same builder. A field added there
        ' appears under all four commands.
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetPreferredLifetimeData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set VL"
        s.Item(aryIndex).FullName = "Set valid life time"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set validlifetime"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetPreferredLifetimeData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set T1"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set t1"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetPreferredLifetimeData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set T2"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set t2"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetPreferredLifetimeData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set lease"
        s.Item(aryIndex).FullName = ""
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set lease"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetLeaseData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set DNS config"
        s.Item(aryIndex).FullName = "Set DNS configuration"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set dnsconfig"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetDNSConfigData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "set name protection"
        s.Item(aryIndex).FullName = "set name Protection"
        s.Item(aryIndex).Description = ""
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "set nameprotection"
        s.Item(aryIndex).Index = aryIndex
        s.Item(aryIndex).SubCommandsCollection = InitializeNetshDHCPServerV6ScopeSetNameProtectionData()

        aryIndex += 1
        ReDim Preserve s.Item(aryIndex)
        s.Item(aryIndex).DisplayName = "Help"
        'Index du paramtre utiliser dans la commande principale
        s.Item(aryIndex).SyntaxPosition = iMaxValues
        'Ajout du switch (s'il y a lieu)
        s.Item(aryIndex).Switch = "help"
        ' Help is the only entry with no parameter list attached, and it stays the last entry.
        s.Item(aryIndex).Index = aryIndex

        'Garder la mme valeur que dans la proc d'appel afin de pouvoir switch back sur conditions view
        s.Item(aryIndex).ExecuteOnDBLClick = True

        'Retour de la collection
        s.Count = aryIndex + 1
        ' Count was just set from the last index, giving 32 here: 31 commands at indices 0 to 30
        ' plus Help at 31. Every added block raises it by one.
        InitializeNetshDHCPServerV6ScopeData = s

    End Function


End Module
