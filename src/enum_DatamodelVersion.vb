' Declares an Integer-backed enumeration with two members, valued 1 and 2.
Imports System

Public Enum enum_DatamodelVersion As Integer

    CATALOGFORMULARIODESIGNER = 1
    CFD_ = 2

End Enum
