''' <summary>
''' Serializable outline, such as a board, keepout or cutout, holding its type, owner, side, routing
''' layers and a growing array of clsCADLoop contours. AddOutlineLoop appends loops and keeps
''' nOutlineLoops as their count, while the SetCurrent methods each assign a single field.
''' </summary>
<Serializable()> Public Class clsIDFOutline
    Enum OutlineOwner
        oMCAD = 1
        oECAD = 2
        oUNOWNED = 3
        oPLACED = 4
        oUNPLACED = 5
        oFIXED = 6
    End Enum
    Enum OutlineSide
        orlTOP = 1
        orlBOTTOM = 2
        orlBOTH = 3
        orlINNER = 4
        orlALL = 5
    End Enum
    Enum OutlineType
        otBOARD = 1
        otPANEL = 2
        otROUTE_OUTLINE = 4
        otROUTE_KEEPOUT = 8
        otVIA_KEEPOUT = 16
        otPLACE_KEEPOUT = 32
        otPLACE_REGION = 64
        otOTHER_OUTLINE = 128
        otPLACE_OUTLINE = 256
        otCUTOUT = 512
        otPLATEDHOLE = 1024
        otNONPLATEDHOLE = 2048
        otCOMPONENT = 4096
        otUNKNOWN = 8192
    End Enum

    Public Type As OutlineType
    Public Owner As OutlineOwner
    Public BoardSide As OutlineSide
    Public Identifier As String
    Public RoutingLayers As OutlineSide
    Public OutlineLoops() As clsCADLoop
    Public ModelPath As String

    ''' <summary>
    ''' Count of loops and also the next free index; it matches the array length only while loops
    ''' are added through AddOutlineLoop.
    ''' </summary>
    Public nOutlineLoops As Integer = 0

    Public Function AddOutlineLoop() As clsCADLoop

        Dim cIDFOutlineLoop As New clsCADLoop

        ' Grows the array by one slot and keeps the existing loops, e.g. with two loops ReDim
        ' Preserve OutlineLoops(2) yields three slots; each call copies the array.
        ReDim Preserve OutlineLoops(nOutlineLoops)
        OutlineLoops(nOutlineLoops) = cIDFOutlineLoop

        nOutlineLoops += 1

        AddOutlineLoop = cIDFOutlineLoop

        ' Clears only the local variable; the loop stays referenced from OutlineLoops and from the
        ' return value.
        cIDFOutlineLoop = Nothing

    End Function
    Public Sub SetCurrentOutlineType(ByVal OutlineTypeIn As OutlineType)
        Type = OutlineTypeIn
    End Sub
    Public Sub SetCurrentOutlineOwner(ByVal OutlineOwnerIn As OutlineOwner)
        Owner = OutlineOwnerIn
    End Sub
    Public Sub SetCurrentBoardSide(ByVal BoardSideIn As OutlineSide)
        BoardSide = BoardSideIn
    End Sub
    Public Sub SetCurrentRoutingLayers(ByVal RoutingLayersIn As OutlineSide)
        RoutingLayers = RoutingLayersIn
    End Sub
    ''' <summary>
    ''' Returns the stored array itself, so changes made through it affect this outline; it is
    ''' Nothing until the first AddOutlineLoop.
    ''' </summary>
    Public Function GetLoops() As clsCADLoop()
        GetLoops = OutlineLoops
    End Function
End Class
