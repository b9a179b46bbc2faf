' Extends the Infragistics text editor with two behaviours: the background turns light yellow
' while the control has focus and reverts when focus leaves, and key presses can be filtered to
' digits, backspace and a single minus sign that is allowed only when the control's grandparent is
' named sldNegativeScoreKick. Enter saves the current back colour into _Color_Original for Leave
' to restore, so the two handlers work as a pair.
Imports Infragistics.Win.UltraWinEditors
Public Class ccTextBox
    Inherits UltraTextEditor

    Dim _Color_Original As Color
    Dim _bNumericInputOnly As Boolean
    Dim _bAllowNegativeNumbers As Boolean

    Enum ccTextBoxBorderColor
        Normal
        Critical
        GoodAsItGets
    End Enum

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property NumericInputOnly()
        Get
            Return _bNumericInputOnly
        End Get
        Set(ByVal Value)
            _bNumericInputOnly = Value
        End Set
    End Property
    Public Property AllowNegativeNumbers()
        Get
            Return _bAllowNegativeNumbers
        End Get
        Set(ByVal Value)
            _bAllowNegativeNumbers = Value
        End Set
    End Property
    Private Sub ccTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me._Color_Original = Me.Appearance.BackColor
        Me.Appearance.BackColor = Drawing.Color.LightYellow
    End Sub
    Private Sub ccTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Me.Appearance.BackColor = Me._Color_Original
    End Sub

    ''' <summary>
    ''' MaxLength is set from the text before the typed key is added: with "-5" it becomes 3 so
    ''' "-50" fits, and with "5" it stays 2.
    ''' </summary>
    Private Sub ccTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Me.Parent.Parent IsNot Nothing AndAlso Me.Parent.Parent.Name = "sldNegativeScoreKick" Then
            If Me.Text.StartsWith("-") Then
                Me.MaxLength = 3
            Else
                Me.MaxLength = 2
            End If
        End If
        If _bNumericInputOnly Then
            If Not Char.IsNumber(e.KeyChar.ToString) And e.KeyChar <> ChrW(Keys.Back) Then
                ' A minus is rejected if the text already holds one or if the control is not
                ' inside sldNegativeScoreKick.
                If e.KeyChar = "-" Then
                    If Me.Text.IndexOf("-") <> -1 Then
                        e.Handled = True
                    ElseIf Me.Parent.Parent Is Nothing OrElse Me.Parent.Parent.Name <> "sldNegativeScoreKick" Then
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If

            End If
            Console.Write(Me.Text.IndexOf("-").ToString)
        End If
    End Sub
End Class
