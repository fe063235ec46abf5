''' <summary>
''' Holds either a decimal money value or an error message, depending on which constructor is
''' called, with IsError telling the two cases apart.
''' </summary>
Public Class MoneyWithError
#Region "Class Members"

    Private msError As String = String.Empty
    Private mdValue As Decimal

#End Region

#Region "Constructors"

    Public Sub New(ByVal sError As String)

        msError = sError

    End Sub

    Public Sub New(ByVal dValue As Decimal)

        mdValue = dValue

    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Message() As String
        Get
            Return msError

        End Get
    End Property

    Public ReadOnly Property MoneyValue() As Decimal
        Get
            ' For an instance built with a message, this is zero, the Decimal default.
            Return mdValue

        End Get
    End Property

    Public ReadOnly Property IsError() As Boolean
        Get
            ' A message that is empty or Nothing still counts as no error, because VB string
            ' comparison treats Nothing as equal to an empty string.
            Return msError <> String.Empty
        End Get
    End Property

#End Region

End Class
