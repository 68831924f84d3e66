''' <summary>
''' Serializable record of one board hole: its diameter, X/Y position, plating category, owner,
''' filter status and the names that link it to a CAD feature. clsUDTDEF.AddHole creates each one,
''' and the caller then fills in the fields, PlatingStyle included.
''' </summary>
<Serializable()> Public Class clsIDFHole
    Enum HoleCategory
        hcBOARDPLATED = 1
        hcBOARDNONPLATED = 2
    End Enum
    Enum HoleOwner
        oMCAD = 1
        oECAD = 2
        oUNOWNED = 3
        oPLACED = 4
        oUNPLACED = 5
        oFIXED = 6
    End Enum
    Enum HoleStatus
        ''' <summary>
        ''' Zero, so a newly created hole's FilterStatus starts as hsFILTEREDIN.
        ''' </summary>
        hsFILTEREDIN = 0
        hsFILTEREDOUT = 1
        hsMOVED = 2
        hsCHANGED = 4
        hsUPDATED = 8
        hsNEWINSTANCE = 32
    End Enum

    Public Diameter As Double
    Public Xpos As Double
    Public Ypos As Double
    Public PlatingStyle As HoleCategory
    Public AssociatedPart As String
    Public Type As String
    Public Owner As HoleOwner
    Public FilterStatus As HoleStatus
    Public Name As String
    Public CADFeatureName As String
    Public AssociatedCADFeature As String
End Class
