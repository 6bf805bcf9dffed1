Option Strict Off
Option Explicit On
''' <summary>
''' Each routine reports exceptions through modErrorCodes.GeneralError and then returns 0; a Sub's
''' ByRef point may be left partly written. Double division by zero raises no exception, so
''' degenerate input shows up as Infinity or NaN, not as an error report.
''' </summary>
Module modCalculations
    Private ArcCenter As modStructures.Point2d
    ''' <summary>
    ''' CalcRotationAngle measures its width between gpLB0 and gpLB1; nothing in this module assigns
    ''' them.
    ''' </summary>
    Private gpLB0 As modStructures.Point2d
    Private gpLB1 As modStructures.Point2d

    Public Function CalcRotationAngle(dDistance As Double) As Double
        'THIS FUNCTION RETURNS THE NUMBER OF RADIANS I SHOULD ROTATE SOMETHING IN ORDER FOR THE DISTANCE BETWEEN THE TWO LEFT POINTS OF
        'THE SIDE TO CHANGE BY 1 INCH, THUS CHANGING THE WIDTH/LENGTH RATIO AS MEASURED BOTH BEFORE AND AFTER I DO MY CALCULATION.
        Try
            Dim dWidth As Double
            Dim dHalfWidth As Double
            Dim dPercent As Double
            Dim dReturnAngle As Double
            'CALCULATE RADIANS
            dWidth = Math.Sqrt((gpLB1.X - gpLB0.X) ^ 2 + (gpLB1.Y - gpLB0.Y) ^ 2)
            dHalfWidth = dDistance / 2
            ' The halving and doubling cancel, so the result is dDistance / dWidth radians, e.g. 1
            ' / 10 = 0.1. A zero width gives Infinity or NaN, not an exception.
            dPercent = dHalfWidth / dWidth
            dReturnAngle = dPercent * 2
            CalcRotationAngle = dReturnAngle
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Function DEG2RAD(Degrees As Double) As Double
        'convert Degrees to Radians
        Try
            DEG2RAD = Degrees * (modConstants.PI / 180)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Sub FindInt(dpP0 As modStructures.Point2d,
                            dpP1 As modStructures.Point2d,
                            dpP2 As modStructures.Point2d,
                            dpP3 As modStructures.Point2d,
                            ByRef Int1 As modStructures.Point2d)
        'dpP0 to DPP1 is the first line
        'dpP2 to dpP3 is the second line

        'If second line is vertical, then Int P=(a, m*a+b)
        'If the first line is vertical, then Int P=(a, (m2*a+b2 - (m1a+b1))/(m2-m1)) find the distance moved on the Second line
        Try
            Dim Px, Py As Double

            ' Px holds the determinant from LINEINTX, not a coordinate. Py is the parameter along
            ' the first line, 0 at dpP1 and 1 at dpP0. Both lines are treated as infinite and no
            ' slopes are used, so vertical lines need no special case. Parallel lines make Px 0
            ' and the result non-finite.
            Px = modCalculations.LINEINTX(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y)
            Py = modCalculations.LINEINTY(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y, dpP3.X, dpP3.Y, Px)

            ' Example: dpP0 (2,0), dpP1 (0,0), dpP2 (1,-1), dpP3 (1,1) give Px = 4, Py = 0.5 and
            ' Int1 = (1,0).
            Int1.X = dpP1.X + Py * (dpP0.X - dpP1.X)
            Int1.Y = dpP1.Y + Py * (dpP0.Y - dpP1.Y)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Public Sub LinePt(dpP0 As modStructures.Point2d,
                      dpP1 As modStructures.Point2d,
                      LineLen As Double,
                      dAngle As Double,
                      ByRef dpP2 As modStructures.Point2d)
        Try
            Dim Vx, Vy As Double
            Dim Rx, Ry As Double

            Vx = dpP1.X - dpP0.X
            Vy = dpP1.Y - dpP0.Y

            Rx = Vx / LineLen
            Ry = Vy / LineLen

            Vx = LineLen * Math.Cos(dAngle)
            Vy = LineLen * Math.Sin(dAngle)

            Dim Cx, Cy As Double

            ' LineLen cancels out: R is (P1 - P0) / LineLen and V has length LineLen, so dpP2
            ' always lies |P1 - P0| from dpP0, turned by dAngle radians (positive turns from +X
            ' toward +Y) from the direction of dpP1. Example: P0 (0,0), P1 (3,4), LineLen 5,
            ' dAngle pi/2 gives (-4,3). LineLen = 0 gives NaN.
            Cx = Vx * Rx - Vy * Ry
            Cy = Vx * Ry + Vy * Rx

            dpP2.X = dpP0.X + Cx
            dpP2.Y = dpP0.Y + Cy
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Public Function RAD2DEG(Radians As Double) As Double
        'convert Radians to degrees
        Try
            RAD2DEG = Radians / (modConstants.PI / 180)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function Angle(u1 As Double,
                           u2 As Double,
                           v1 As Double,
                           v2 As Double) As Double

        Try
            ' Unsigned angle 0..pi between vectors u and v; a zero-length vector gives a
            ' non-finite result.
            Angle = modCalculations.ARCCOS(Math.Max(-1.0, Math.Min(1.0, DOTPROD(u1, u2, v1, v2) / Length(u1, u2) / Length(v1, v2))))
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Function CalcAngle(dpP0 As modStructures.Point2d,
                            dpP1 As modStructures.Point2d,
                            dpP2 As modStructures.Point2d) As Double
        'THE ANGLE O BETWEEN LINES P0 TO P1 AND P1 TO P2
        Try
            Dim dX1, dY1, dX2, dY2 As Double
            Dim dX, dY As Double
            dX1 = dpP1.X - dpP0.X
            dY1 = dpP1.Y - dpP0.Y
            dX2 = dpP2.X - dpP0.X
            dY2 = dpP2.Y - dpP0.Y
            ' The angle is measured at dpP0 between the vectors to dpP1 and dpP2; dX is their dot
            ' product and dY their cross product.
            dX = dX1 * dX2 + dY1 * dY2
            dY = dX1 * dY2 - dY1 * dX2
            ' Math.Atan2 keeps the quadrant, so the result covers -pi..pi: 135 degrees comes out
            ' as 3pi/4. The result is positive when dpP2 is counterclockwise of dpP1. A
            ' zero dot product gives ±pi/2; a zero-length vector gives 0. Example: (0,0), (1,0),
            ' (1,1) gives pi/4.
            CalcAngle = Math.Atan2(dY, dX) '- returns radians
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function CENTER1(u1 As Double,
                             u2 As Double,
                             v1 As Double,
                             v2 As Double,
                             w1 As Double,
                             w2 As Double) As Double

        Try
            ' Cramer's rule on 2(u - v)·c = |u|² - |v|² and the same for w, which say the center c
            ' is equally far from all three points. This gives X of that center; CENTER2 gives Y.
            ' For (1,0), (0,1), (-1,0), DELTA is 8 and both numerators are 0, so the center is
            ' (0,0).
            CENTER1 = modCalculations.DET(u1 ^ 2 - v1 ^ 2 + u2 ^ 2 - v2 ^ 2, 2 * (u2 - v2), u1 ^ 2 - w1 ^ 2 + u2 ^ 2 - w2 ^ 2, 2 * (u2 - w2)) / modCalculations.DELTA(u1, u2, v1, v2, w1, w2)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function CENTER2(u1 As Double,
                             u2 As Double,
                             v1 As Double,
                             v2 As Double,
                             w1 As Double,
                             w2 As Double) As Double

        Try
            CENTER2 = modCalculations.DET(2 * (u1 - v1), u1 ^ 2 - v1 ^ 2 + u2 ^ 2 - v2 ^ 2, 2 * (u1 - w1), u1 ^ 2 - w1 ^ 2 + u2 ^ 2 - w2 ^ 2) / modCalculations.DELTA(u1, u2, v1, v2, w1, w2)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function DELTA(u1 As Double,
                           u2 As Double,
                           v1 As Double,
                           v2 As Double,
                           w1 As Double,
                           w2 As Double) As Double

        Try
            ' Four times the determinant of the coefficient matrix shared by CENTER1 and CENTER2.
            DELTA = 4 * DET(u1 - v1, u2 - v2, u1 - w1, u2 - w2)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function DET(a As Double,
                         b As Double,
                         C As Double,
                         d As Double) As Double

        Try
            DET = a * d - b * C
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function DOTPROD(u1 As Double,
                             u2 As Double,
                             v1 As Double,
                             v2 As Double) As Double
        Try
            DOTPROD = u1 * v1 + u2 * v2
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Sub FindPoint1(ByVal dpP0 As modStructures.Point2d,
                            ByVal dpP1 As modStructures.Point2d,
                            ByVal dpP2 As modStructures.Point2d,
                            ByVal dpP3 As modStructures.Point2d,
                            ByRef FindPt As modStructures.Point2d)

        'THIS IS THE FIND INTERCEPT FUNCTION FOR LINES I CAN ONLY FIND THE PORTION OF THE LINE I NEED BY FINDING P1

        Try
            Dim d, Py As Double
            'FIND THE INTERCEPT OF THE LINES BETWEEN THE 2 DOOR POINTS
            '-------------------------------------------------------
            d = (dpP1.X - dpP0.X) * (dpP2.Y - dpP3.Y) - (dpP1.Y - dpP0.Y) * (dpP2.X - dpP3.X)
            ' Py is 0 at dpP0 and 1 at dpP1, and falls outside 0..1 when the crossing lies beyond
            ' that segment. Parallel lines make d 0 and FindPt non-finite. Example: dpP0 (0,0),
            ' dpP1 (2,0), dpP2 (1,1), dpP3 (1,-1) give d = 4, Py = 0.5, FindPt (1,0).
            Py = ((dpP2.X - dpP0.X) * (dpP2.Y - dpP3.Y) - (dpP2.Y - dpP0.Y) * (dpP2.X - dpP3.X)) / d
            FindPt.X = dpP0.X + Py * (dpP1.X - dpP0.X)
            FindPt.Y = dpP0.Y + Py * (dpP1.Y - dpP0.Y)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Public Function INCHtoRAD(dpP0 As modStructures.Point2d,
                      dpP1 As modStructures.Point2d,
                      Amount As Double) As Double
        'THIS FUNCTION RETURNS THE NUMBER OF RADIANS I SHOULD ROTATE SOMETHING IN ORDER FOR THE DISTANCE BETWEEN THE TWO LEFT POINTS OF
        'THE SIDE TO CHANGE BY 1 INCH, THUS CHANGING THE WIDTH/LENGTH RATIO AS MEASURED BOTH BEFORE AND AFTER I DO MY CALCULATION.
        Try
            Dim dWidth As Double
            Dim dHalfWidth As Double
            Dim dPercent As Double
            Dim dReturnAngle As Double
            'CALCULATE RADIANS
            dWidth = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
            dHalfWidth = Amount / 2
            ' The result is Amount / |dpP1 - dpP0|, e.g. 2 / 40 = 0.05 radians.
            dPercent = dHalfWidth / dWidth
            dReturnAngle = dPercent * 2
            INCHtoRAD = dReturnAngle
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function Length(u1 As Double, u2 As Double) As Double
        Try
            Length = Math.Sqrt(u1 ^ 2 + u2 ^ 2)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Function LENGTHOFARC(dpP0 As modStructures.Point2d,
                                 dpP1 As modStructures.Point2d,
                                 dpP2 As modStructures.Point2d) As Double
        Try
            ' DELTA is zero when the three points are collinear or two coincide; no circle passes
            ' through them, so the length is reported as 0.
            If DELTA(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y) = 0 Then
                LENGTHOFARC = 0
                GoTo CleanUpAndExit
            End If

            ' ArcCenter is module-level and keeps the center from the latest call.
            ArcCenter.X = CENTER1(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)
            ArcCenter.Y = CENTER2(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y, dpP2.X, dpP2.Y)

            Dim V1x, V1y, v2x, v2y, V3x, V3y As Double
            Dim dAngle As Double

            V1x = dpP0.X - ArcCenter.X
            V1y = dpP0.Y - ArcCenter.Y
            'FIND 2ND VECTOR
            v2x = dpP1.X - ArcCenter.X
            v2y = dpP1.Y - ArcCenter.Y
            'FIND 3RD VECTOR
            V3x = dpP2.X - ArcCenter.X
            V3y = dpP2.Y - ArcCenter.Y
            'FIND ANGLE BETWEEN FIRST AND LAST VECTOR
            dAngle = modCalculations.Angle(V1x, V1y, V3x, V3y)
            'CHECK TO SEE IF ANGLE IS = SUM OF 2 ANGLES, IF NOT ADJUST THE ANGLE VALUE

            If Math.Abs(dAngle - modCalculations.Angle(V1x, V1y, v2x, v2y) - modCalculations.Angle(v2x, v2y, V3x, V3y)) > modConstants.Epsilon Then
                dAngle = 6.28318530717958 - dAngle
            End If
            'FIND LENGTH OF ARC
            LENGTHOFARC = dAngle * modCalculations.Length(V1x, V1y)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

CleanUpAndExit:
    End Function

    Private Function LINEINTX(P1x As Double,
                              P1y As Double,
                              P2x As Double,
                              P2y As Double,
                              P3x As Double,
                              P3y As Double,
                              P4X As Double,
                              P4Y As Double) As Double

        'RETURNS THE VALUE OF D
        Try
            LINEINTX = (P1x - P2x) * (P4Y - P3y) - (P1y - P2y) * (P4X - P3x)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Function LINEINTY(P1x As Double,
                              P1y As Double,
                              P2x As Double,
                              P2y As Double,
                              P3x As Double,
                              P3y As Double,
                              P4X As Double,
                              P4Y As Double,
                              Int1 As Double) As Double

        Try
            ' Int1 here is the determinant from LINEINTX, not a point.
            LINEINTY = ((P4X - P2x) * (P4Y - P3y) - (P4Y - P2y) * (P4X - P3x)) / Int1
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Function LINELENGTH(dpP0 As modStructures.Point2d,
                               dpP1 As modStructures.Point2d) As Double
        'RETURNS THE LENGTH OF LINE GIVEN 2 POINTS
        Try
            LINELENGTH = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Public Sub Locate(dpP0 As modStructures.Point2d,
                     dpP1 As modStructures.Point2d,
                     Distance As Double,
                     ByRef dpP2 As modStructures.Point2d)
        'THIS FUNCTION LOCATES A POINT ON THE SAME ANGLE ON A LINE ONE UNIT AWAY FROM THE FIRST LINE
        'IT IS USED FOR ARCS AND CIRCLES

        Try
            Dim dPointDistance As Double
            dPointDistance = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
            ' Moves Distance units from dpP0 toward dpP1; a negative Distance goes the other way.
            ' Example: (0,0), (3,4), Distance 10 gives (6,8). Coincident points give NaN.
            dpP2.X = dpP0.X + (Distance / dPointDistance) * (dpP1.X - dpP0.X)
            dpP2.Y = dpP0.Y + (Distance / dPointDistance) * (dpP1.Y - dpP0.Y)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Function ARCCOS(x As Double) As Double
        Try
            If x = 1 Then
                ARCCOS = 0
                GoTo CleanUpAndExit
            End If
            If x = -1 Then
                ARCCOS = modConstants.PI
                GoTo CleanUpAndExit
            End If
            ' Uses acos(x) = atan(-x / sqrt(1 - x²)) + pi/2. x = ±1 is handled above because 1 -
            ' x² is 0 there. Values just beyond ±1 make Math.Sqrt return NaN.
            ARCCOS = Math.Atan(-x / Math.Sqrt(-x * x + 1)) + 1.570796326794895
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

CleanUpAndExit:
    End Function

    Public Sub LocateMid(dpP0 As modStructures.Point2d,
                              dpP1 As modStructures.Point2d,
                              ByRef dpP2 As modStructures.Point2d)
        'THIS FUNCTION LOCATES A POINT IN THE MIDDLE OF THE LINE

        Try
            Dim dPointDistance, dDistance As Double
            dPointDistance = Math.Sqrt((dpP1.X - dpP0.X) ^ 2 + (dpP1.Y - dpP0.Y) ^ 2)
            ' Substituting 0.25 avoids 0/0; the ratio stays 0.5 and the difference is zero, so
            ' coincident points return dpP0.
            If dPointDistance = 0 Then dPointDistance = 0.25

            dDistance = dPointDistance / 2
            dpP2.X = dpP0.X + (dDistance / dPointDistance) * (dpP1.X - dpP0.X)
            dpP2.Y = dpP0.Y + (dDistance / dPointDistance) * (dpP1.Y - dpP0.Y)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Public Sub LocateMidArc(dpP0 As modStructures.Point2d,
                                  dpP1 As modStructures.Point2d,
                                  dpP2 As modStructures.Point2d,
                                  ByRef dpReturn As modStructures.Point2d)
        'THIS FUNCTION LOCATES A POINT IN THE MIDDLE OF THE ARC BY FINDIND THE LENGTH OF THE ARC
        'AND THEN USING LOCATEPTARC WITH A DISTANCE OF 1/2 THE ARC LENGTH

        Try
            Dim dLengthOfArc As Double
            ' Collinear points give a length of 0, so LocatePtArc is then asked for distance 0.
            dLengthOfArc = LENGTHOFARC(dpP0, dpP1, dpP2)
            modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, dLengthOfArc / 2, dpReturn)
        Catch ex As Exception
            modErrorCodes.GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
