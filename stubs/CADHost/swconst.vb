' Stand-in for the CAD host's API constants: only the values that clsSWFunc passes.
Namespace SolidWorks.Interop.swconst
    Public Enum swUserPreferenceStringValue_e
        swDefaultTemplatePart
    End Enum
    Public Enum swUserPreferenceToggle_e
        swSketchFullyDefined
    End Enum
End Namespace
