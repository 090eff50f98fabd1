' Bundles an integer with two strings, label and onglet, all given at construction. Each is a
' private field exposed through a read-write property with no checks, so any value, including
' Nothing, is kept.
Imports System.IO.Compression
Public Class classeOutils

    ''' <summary>
    ''' The fields are assigned directly, bypassing the properties.
    ''' </summary>
    Public Sub New(num As Integer, label As String, onglet As String)
        Me.mynum = num
        Me.mylabel = label
        Me.myonglet = onglet
    End Sub

    'propriétés
    Private mynum As Integer
    Public Property monNumero() As Integer
        Get
            Return mynum
        End Get
        Set(ByVal value As Integer)
            mynum = value
        End Set
    End Property

    Private mylabel As String
    Public Property monLabel() As String
        Get
            Return mylabel
        End Get
        Set(ByVal value As String)
            mylabel = value
        End Set
    End Property

    Private myonglet As String
    Public Property monOnglet() As String
        Get
            Return myonglet
        End Get
        Set(ByVal value As String)
            myonglet = value
        End Set
    End Property
End Class
