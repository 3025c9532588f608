' Stands in for Microsoft.Office.Core (the Office shared library): the enums that the Office
' automation calls take.
Namespace Microsoft.Office.Core

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
    End Enum
End Namespace
