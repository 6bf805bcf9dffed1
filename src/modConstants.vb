' Declares the named constants the program shares: paths of the border images for the help menu,
' index constants, line style codes, tree view image indexes, codes for groups, forms, spread
' modes and body sides, message box kinds and answers, ASCII codes, the entity kind codes matched
' against the CAD control, and units. Only the values are set here; the other modules compare
' against them or pass them on.
Option Strict Off
Option Explicit On

Module modConstants

    'Constants used in the HelpMenu
    Friend Const sBlueBorder As String = "images/grdBlue.png"
    Friend Const sRedBorder As String = "images/grdRed.png"
    Friend Const sGreenBorder As String = "images/grdGreen.png"
    Friend Const sGoldBorder As String = "images/grdGold.png"
    Friend Const sGrayBorder As String = "images/grdGray.png"

    Friend Const sBlueBorderLg As String = "images/grdBlueLg.png"
    Friend Const sRedBorderLg As String = "images/grdRedLg.png"
    Friend Const sGreenBorderLg As String = "images/grdGreenLg.png"
    Friend Const sGoldBorderLg As String = "images/grdGoldLg.png"
    Friend Const sGrayBorderLg As String = "images/grdGrayLg.png"

    'Xindex for Measures
    Friend Const XIndex0 As Integer = 0
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    ''' <summary>
    ''' Seven consecutive indexes, 0 to 6, one for each measurement named here.
    ''' </summary>
    Friend Const mBodyLength As Integer = 0
    Friend Const mBodyCir As Integer = 1
    Friend Const mNeckCir As Integer = 2
    Friend Const mFLegCir As Integer = 3
    Friend Const mBLegCir As Integer = 4
    Friend Const mLegSpan As Integer = 5
    Friend Const mWeight As Integer = 6

    Friend Const LineDotted As Integer = 9
    Friend Const LineDashed As Integer = 18
    Friend Const LineDotDash As Integer = 41
    Friend Const LineDashed3 As Integer = 26
    Friend Const LineSolidDashed As Integer = 13

    Friend Const tvRootImage As Integer = 0
    Friend Const tvImage As Integer = 1
    Friend Const tvSelImage As Integer = 2
    Friend Const tvDisabledImage As Integer = 3

    'Types of groups
    Friend Const gtClothing As Integer = 1
    Friend Const gtAccessories As Integer = 2
    Friend Const gtHats As Integer = 3
    Friend Const gtApplique As Integer = 4

    'Forms for paper or screen layout
    Friend Const formPatterns As Integer = 1
    Friend Const formAll As Integer = 2
    Friend Const formYardage As Integer = 3
    Friend Const formMeasure As Integer = 4

    'Spread flat constants
    Friend Const spreadFlat As Integer = 0
    Friend Const spreadFolded As Integer = 1

    Friend Const BodySideLeft As Integer = 0
    Friend Const BodySideRight As Integer = 1

    'Message box constants
    Friend Const MsgBoxOk As Integer = 1
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3

    ''' <summary>
    ''' Compared with what CustomBox returns; Yes is 2 and No is 1, so a test written with the
    ''' literal numbers must follow this order.
    ''' </summary>
    Friend Const MsgOk As Integer = 0
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1
    Friend Const MsgCancel As Integer = 3

    'ASCII usefull constants

    Friend Const aCR As Integer = 13
    Friend Const aLF As Integer = 10
    Friend Const aSPC As Integer = 32

    'Unserializer Type constants
    Friend Const objArcs As Integer = 8
    Friend Const objCircles As Integer = 3
    Friend Const objParabola As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14

    'Specs Constant
    Friend Const objSpecs As Integer = 103
    Friend Const objJPEG As Integer = 125

    'misc constants
    Friend Const PI As Double = 3.14159265358979
    Friend Const Epsilon As Double = 0.005

    Friend Const unInch As Short = 0
    Friend Const unCM As Short = 1

    ''' <summary>
    ''' These answer codes (2, 6, 7) differ from MsgYes, MsgNo and MsgCancel above, so the two sets
    ''' cannot be swapped for each other.
    ''' </summary>
    Friend Const idCancel As Short = 2
    Friend Const idYes As Short = 6
    Friend Const idNo As Short = 7

End Module
