' Stand-in for the NumericControl library's NumericTextBox, an outside control that is not to be had:
' a TextBox that takes digits, a decimal point only when AllowDecimal is True, and control keys such as Backspace.
Namespace Global.NumericControl

    Public Class NumericTextBox
        Inherits TextBox

        Public Property AllowDecimal As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (AllowDecimal AndAlso e.KeyChar = "."c))
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace
