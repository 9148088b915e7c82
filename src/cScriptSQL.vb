''' <summary>
''' cScript subclass adding nothing; its constructor only forwards the version.
''' </summary>
Public Class cScriptSQL
    Inherits cScript

    Sub New(ByVal aFVersion As Long)
        MyBase.New(aFVersion)
    End Sub


End Class
