' Supplies a custom IIdentity whose name, authentication flag and built-in role come from private
' fields. The authentication type is always the fixed text "Custom Authentication".
Option Compare Text

Imports System.Security.Principal

Public Class MyIIdentity
    Implements IIdentity

#Region "Private variables"
    Private nameValue As String
    Private authenticatedValue As Boolean
    Private roleValue As ApplicationServices.BuiltInRole

#End Region

#Region "Public constructors, properties, and methods"

    Public ReadOnly Property Name() As String Implements _
            System.Security.Principal.IIdentity.Name
        Get
            Return nameValue
        End Get
    End Property

    ''' <summary>
    ''' Role is outside IIdentity, so callers reach it only through a MyIIdentity reference.
    ''' </summary>
    Public ReadOnly Property Role() As ApplicationServices.BuiltInRole
        Get
            Return roleValue
        End Get
    End Property

    Public ReadOnly Property AuthenticationType() As String _
            Implements System.Security.Principal.IIdentity.AuthenticationType
        Get
            Return "Custom Authentication"
        End Get
    End Property

    ''' <summary>
    ''' Reports whatever authenticatedValue holds, and a Boolean field starts as False.
    ''' </summary>
    Public ReadOnly Property IsAuthenticated() As Boolean _
            Implements System.Security.Principal.IIdentity.IsAuthenticated
        Get
            Return authenticatedValue
        End Get
    End Property

#End Region

End Class
