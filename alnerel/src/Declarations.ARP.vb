Imports System.Net.NetworkInformation
Partial Module Declarations

#Region "Custom Class and Collection Definitions"

    'Define "MyARPObjStruct" Structure
    Structure MyARPObjStruct

        'Stores the name of the final executable e.g. "NET.EXE".
        ''' <summary>
        ''' Stores the name of the final executable.
        ''' For example "ARP" value of the "FinalExeName" variable.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FinalExeName As String

        'Stores the list of interface names
        ''' <summary>
        ''' This collection holds the Interface Address, IPv4 Address, Physical Address that was retrieved from the 
        ''' of "netstat /p" command by calling the "GetInterfaceInformation" function.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IFaceInfo As MyInterfaceInfoCollection

        'Stores the complete path and executable name of the final executable e.g. C:\Windows\System32\ARP.EXE
        ''' <summary>
        ''' Stores the complete path and executable name of the final executable.
        ''' For example "C:\Windows\System32\ARP.EXE".
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FullExePath As String

        'Stores the arguments passed to the network command
        ''' <summary>
        ''' Holds the arguments that are passed to the network command.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ExeArguments As String

        'Holds the type of browse dialog
        ''' <summary>
        ''' Determines what type of browse dialog will be displayed
        ''' when te EDIT button is clicked for this item.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property BrowseDialogType As BrowseDialogTypeStruct

    End Structure
    ''' <summary>
    ''' MyARPObjStruct is a Structure, so reading this property returns a copy. A member cannot be
    ''' assigned straight through the property, as in ARPObjStruct.FinalExeName = x. Copy it to a
    ''' local, change the local, then assign the local back to the property.
    ''' </summary>
    Property ARPObjStruct As New MyARPObjStruct
    ' ---------------------------------------------------

#End Region


End Module
