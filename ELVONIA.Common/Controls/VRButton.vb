Namespace Controls

    ''' <summary>
    ''' The flat image button of the ELVONIA forms.
    ''' </summary>
    Public Class VRButton
        Inherits Button

        ''' <summary>
        ''' Adds the button to the designer's components container, which disposes of it with the form.
        ''' </summary>
        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            MyBase.New()
            Container.Add(Me)
        End Sub

    End Class

End Namespace
