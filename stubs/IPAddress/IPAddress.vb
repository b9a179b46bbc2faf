' Stand-in for the third-party IPAddress entry control used by the 2142cc client: four octet
' boxes on a UserControl, with the address as a dotted string and an IPChanged event. Written in
' VB because the control has a property named like its class, which C# does not allow.
Imports System.Drawing
Imports System.Windows.Forms

Namespace IPAddress
    Public Class IPAddress
        Inherits UserControl

        Private ReadOnly _octets(3) As TextBox
        Private _setting As Boolean

        Public Event IPChanged()

        Public Sub New()
            Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
            For i As Integer = 0 To 3
                Dim box As New TextBox With {.Width = 30, .MaxLength = 3, .TextAlign = HorizontalAlignment.Center, .BorderStyle = BorderStyle.None, .Text = "0", .Margin = New Padding(1, 2, 0, 0)}
                AddHandler box.KeyPress, AddressOf OnOctetKeyPress
                AddHandler box.TextChanged, AddressOf OnOctetChanged
                _octets(i) = box
                panel.Controls.Add(box)
                If i < 3 Then panel.Controls.Add(New Label With {.Text = ".", .AutoSize = True, .Margin = New Padding(0, 2, 0, 0)})
            Next
            Controls.Add(panel)
            BorderStyle = BorderStyle.Fixed3D
        End Sub

        ''' <summary>
        ''' The address as "a.b.c.d"; a value that is not four numbers 0-255 is ignored. Only an
        ''' edit by the user raises IPChanged, not setting this property.
        ''' </summary>
        Public Property IPAddress() As String
            Get
                Return String.Join(".", Array.ConvertAll(_octets, Function(o) If(o.Text.Length = 0, "0", o.Text)))
            End Get
            Set(ByVal value As String)
                Dim parts() As String = If(value, "").Split("."c)
                Dim b As Byte
                If parts.Length <> 4 OrElse Not Array.TrueForAll(parts, Function(p) Byte.TryParse(p, b)) Then Return
                _setting = True
                For i As Integer = 0 To 3
                    _octets(i).Text = Byte.Parse(parts(i)).ToString()
                Next
                _setting = False
            End Set
        End Property

        Public Property TextBackColor() As Color
            Get
                Return _octets(0).BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
                For Each o As TextBox In _octets
                    o.BackColor = value
                Next
            End Set
        End Property

        Public Property TextColor() As Color
            Get
                Return _octets(0).ForeColor
            End Get
            Set(ByVal value As Color)
                For Each o As TextBox In _octets
                    o.ForeColor = value
                Next
            End Set
        End Property

        Private Sub OnOctetKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Dim box As TextBox = CType(sender, TextBox)
            If e.KeyChar = "."c AndAlso box.Text.Length > 0 Then
                Dim i As Integer = Array.IndexOf(_octets, box)
                If i < 3 Then _octets(i + 1).Focus()
                e.Handled = True
            ElseIf Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End Sub

        Private Sub OnOctetChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim box As TextBox = CType(sender, TextBox)
            Dim n As Integer
            If Integer.TryParse(box.Text, n) AndAlso n > 255 Then box.Text = "255"
            If Not _setting Then RaiseEvent IPChanged()
        End Sub
    End Class
End Namespace
