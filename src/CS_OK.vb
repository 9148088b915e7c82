''' <summary>
''' Marker step whose empty Check makes exists return False, so CheckAll always queues it.
''' </summary>
Public Class CS_OK
    Inherits cScript

    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        Me.Descripcion = "Script final"
        Me.Nombre = "OK"
        Me.Check = String.Empty
        Me.scriptSQL = String.Empty
    End Sub

End Class
