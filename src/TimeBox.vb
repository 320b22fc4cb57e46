Imports System.Globalization

''' <summary>
''' 時刻入力ボックス(HH:mm)
''' </summary>
''' <remarks>
''' TimeStr holds the entered time as HHmm text, for example "0930"; it is shorter while the box
''' is not filled in. TimeValue is the same time on 0001-01-01.
''' </remarks>
Public Class TimeBox
    Inherits MaskedTextBox

    Public Sub New()
        Me.Mask = "00:00"
        Me.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
    End Sub

    ''' <summary>
    ''' 時刻文字列(HHmm)
    ''' </summary>
    Public Property TimeStr As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property

    ''' <summary>
    ''' 時刻
    ''' </summary>
    Public Property TimeValue As Date
        Get
            Return Date.ParseExact(Me.TimeStr, "HHmm", CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault)
        End Get
        Set(ByVal value As Date)
            Me.TimeStr = value.ToString("HHmm")
        End Set
    End Property
End Class
