' Replacement for the maker's common library _Comunes (stubs/Comunes): src/ only creates one
' (cUpd.LastUpdate) and calls no member of it.

Public Class cCIBFecha
End Class
