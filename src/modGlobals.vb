' Holds program-wide state shared across modules: the CAD controls in use, tool and undo tracking,
' mode and change flags, the charts database connection string, and file paths under the
' application folder. Every field is a Friend module member with at most a one-time initializer,
' so the paths are fixed from gsSystemPath when the module initializes.
Imports CADEngine.NET
Imports System.Data.SqlServerCe

Module modGlobals

    Friend gbRetailMode As Boolean
    Friend gbInternetConnection As Boolean

    Friend gActiveCAD As CADControl
    Friend gPocketCAD As CADControl
    Friend gDrawCAD As CADControl

    Friend glEHandle0 As Long

    Friend gTempEHandles() As Long
    Friend gdpP2 As Point2d
    Friend gdpP3 As Point2d

    Friend giMeasIndex As Integer = 0
    Friend gbWDFConvertFlag As Boolean = False
    Friend gbSelectFlag As Boolean = False
    Friend gbStyleSaved As Boolean = False
    Friend glClickCount As Integer = 0
    Friend glCurrZoomTool As Long = -1
    Friend glCurrUserTool As Long
    Friend glToolID As Long = -1
    Friend glPrevUserTool As Long
    ''' <summary>
    ''' Twenty-six slots, indices 0 to 25, because a VB array bound gives the upper index.
    ''' </summary>
    Friend glPrevUndoTool(25) As Long

    Friend gbPatternsExistFlag As Boolean
    Friend gbPocketExistsFlag As Boolean

    Friend gbDrawingHasChanged As Boolean = False
    Friend gbConstPoints As Boolean = True
    Friend gsFormFlag As String = ""
    Friend gsPrevFormLoadedFlag As String = "'" & vbCrLf
    Friend gbUpdateMeasPhoto As Boolean = False
    Friend gbReleaseMode As Boolean = False
    Friend gsCurrCulture As String = "'"
    ''' <summary>
    ''' Starts empty. modFieldUpdate opens every connection with this string, so it has to be
    ''' assigned before FieldUpdate runs.
    ''' </summary>
    Friend gsChartsData As String = ""
    Friend gbShowUpdate As Boolean = False
    Friend giAccessoryType As Integer = 0
    Friend giFormFlag As Integer = 0

    Friend ScalePoint As Point2d
    ''' <summary>
    ''' Computed once through DEG2RAD from 90 and 45 when the module initializes.
    ''' </summary>
    Friend gdRAngle As Double = DEG2RAD(90)
    Friend gd45Angle As Double = DEG2RAD(45)
    Friend gdZipperLength As Double
    Friend gbPatternsSaved As Boolean
    Friend gbPatternFile As Boolean
    Friend gbPocketFile As Boolean
    Friend gsLastSavePath As String
    Friend gbLayoutSet As Boolean
    Friend gsLastOpenPath As String
    Friend gbFullScreenFlag As Boolean
    Friend giShowSettings As Integer
    Friend gsPieceName As String
    Friend gbChartLoadedFlag As Boolean = False
    Friend gbShowDocker As Boolean = False
    Friend gbShowHelp As Boolean = False
    Friend gbExitFlag As Boolean = True
    Friend gbLoading As Boolean
    Friend gsDrawingName As String = ""

    Friend giUndoLevel As Integer = 0
    Friend intMsgReturn As Integer = 0

    ''' <summary>
    ''' Module fields initialize in declaration order, so this must stay above the path fields built
    ''' from it below.
    ''' </summary>
    Friend gsSystemPath As String = My.Application.Info.DirectoryPath
    Friend gsWinVer As String = My.Computer.Info.OSFullName

    Friend gsPrintHelpHTML As String = gsSystemPath & "\Contents\HTML\PMPrintHelp.htm"
    Friend gsPatternsPath As String = gsSystemPath & "\Drawings\Patterns\"
    Friend gsDrawingsPath As String = gsSystemPath & "\Drawings\"
    Friend gsGlossaryPath As String = gsSystemPath & "\Drawings\Glossary\"

    Friend gsHelpHTML As String = gsSystemPath & "\Contents\HTML\Help.htm"
    Friend gsStylePic As String = gsSystemPath & "\Contents\HTML\Images\Style_Pic.png"
    Friend gsSummaryName As String = gsSystemPath & "\Contents\HTML\Summary.htm"
    Friend gsTempPatterns As String = gsSystemPath & "\Contents\Patterns.las"
    Friend gsTempPocket As String = gsSystemPath & "\Contents\Pocket.las"

    Friend gsMeasHelpHTML As String = gsSystemPath & "\Contents\HTML\Measures.htm"
    Friend gsMeasChartHTML As String = gsSystemPath & "\Contents\HTML\Chart.htm"
    Friend gsHelpModule As String = ""

End Module
