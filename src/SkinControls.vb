''' <summary>
''' The skinned form, button and title label that SerialKeyForm's designer places.
''' </summary>
Public Class SkinForm
    Inherits Form
End Class

Public Class SkinButton
    Inherits Button

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        container.Add(Me)
    End Sub
End Class

Public Class TelletroITScreenTitle
    Inherits Label

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        container.Add(Me)
    End Sub
End Class
