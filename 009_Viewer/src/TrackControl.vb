' Holds a maximum and a current value for a track display.
Imports System.Windows.Forms

Public Class TrackControl
    Private _Maximum As Integer
    Public Property Maximum() As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal Value As Integer)
            _Maximum = Value
        End Set
    End Property
    Private _Value As Integer
    ''' <summary>
    ''' The value is exposed as text but stored as an integer; CInt rounds fractions and throws on
    ''' non-numeric text.
    ''' </summary>
    Public Property Value() As String
        Get
            Return CStr(_Value)
        End Get
        Set(ByVal Value As String)
            _Value = CInt(Value)
        End Set
    End Property
End Class
