''' <summary>
''' Application codes; the name of a member is the key of that application's part in a licence
''' file.
''' </summary>
Public Enum LyAppCodes
    LyORD00L
End Enum

''' <summary>
''' Sections of an application's part in a licence file.
''' </summary>
Public Enum LySections
    REL
    WIUSE
End Enum
