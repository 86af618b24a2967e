' Stands in for Microsoft.Office.Core (the Office shared library): the two enums the code passes to PowerPoint.
Namespace Microsoft.Office.Core
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
    End Enum
    Public Enum MsoScaleFrom
        msoScaleFromMiddle = 1
    End Enum
End Namespace
