' Declares the value-type records that hold the program's shared state, plus module-level
' instances such as udtGlobal, udtText, udtPrint and udtMeas that other code reads and writes
' directly. Settings fills some of these from the database and saves them back. Because these are
' structures, assigning one to a local variable makes a copy, so a change meant to be shared must
' be made on the module field itself. String and array fields start as Nothing until assigned or
' sized.
Imports CADEngineCameo.NET

Module modStructures

    ''' <summary>
    ''' Describes one style or item along with its yardage; by their own comments these yardage
    ''' fields are in yards, while NewLayoutSettings keeps fabric dimensions in inches.
    ''' </summary>
    Friend Structure NewStyle
        '*** General Info ***
        Friend Style As Integer          'Rec# of main style in tblFminor or yc in tblYCMinor
        Friend StyleType As Integer    '1=Y/C  2=F
        Friend StyleName As String       'Name of main style or yc name in tblStyles
        Friend Flap As Boolean           'Does it have a flap?
        Friend PocketName As String      'Pocket name or item name in tblStyles
        Friend Desc As String            'Short description of style or item
        '*** Yardage and Color or Item Info ***
        Friend YCWidth As Double         'Width of pattern in yards (50.7)
        Friend YCLength As Double        'Length in yards "  "
        Friend YCTopSelvage As Double    'Top Selvage in yards
        Friend YCBotSelvage As Double    'Bottom " " "
        Friend YCSpreadType As Integer   '1=open  2=full
    End Structure

    ''' <summary>
    ''' Measurement fields are whole numbers, while the seam and ease allowances are Double.
    ''' </summary>
    Friend Structure NewSetting
        Friend CollarWidth As Integer
        Friend Circum As Integer
        Friend Depth As Integer
        Friend Height As Integer
        Friend LegLength As Integer
        Friend Length As Integer
        Friend Width As Integer
        '*** Settings ***
        Friend SeamAll As Double
        Friend LegEase As Double
        Friend NeckEase As Double
        Friend CirEase As Double
        Friend PocketHeight As Integer
        Friend PocketWidth As Integer
    End Structure

    ''' <summary>
    ''' SpreadType and sSpread carry the same open or full choice, once as a number and once as
    ''' text, per their comments.
    ''' </summary>
    Friend Structure NewLayoutSettings
        Friend SpreadType As Integer  '1=open or 2=full
        Friend sSpread As String    '"Open" or "Full"
        Friend FWidth As Double     'Fabric Width in inches
        Friend FLength As Double    'Fabric Length in inches
        Friend DisplayLength As Double
        Friend DisplayWidth As Double
        Friend TopSelvage As Double 'In inches
        Friend BottomSelvage As Double
        Friend DisplayTopSelvage As Double
        Friend DisplayBottomSelvage As Double
        Friend Direction As Integer 'Fabric Direction
        Friend MaxX As Double
        Friend OpenedExisting As Boolean
    End Structure

    ''' <summary>
    ''' Of these fields, Settings loads and saves only PetName; an empty name, or one with no
    ''' matching record, is replaced with "Sample_Chart" on load.
    ''' </summary>
    Friend Structure NewMeas
        Friend PetName As String
        Friend BodyCir As Integer
        Friend BodyLength As Integer
        Friend NeckCir As Integer
        Friend FLegCir As Integer
        Friend BLegCir As Integer
        Friend LegSpan As Integer
        Friend Weight As Integer
        Friend Gender As Integer
        Friend Photo As String
        Friend Units As Integer
        Friend Notes As String
        Friend DateEntered As String
    End Structure

    ''' <summary>
    ''' The four array fields are Nothing until sized with ReDim; NumHorzStripes and NumVertStripes
    ''' are separate counts kept beside them.
    ''' </summary>
    Friend Structure NewStripePlaid
        Friend StripePlaidName As String
        Friend StripeRepeatWidth As Double  'Width of the repeat in inches
        Friend StripeRepeatLength As Double  'Length of the repeat in inches
        Friend StripeFWidth As Double            'Fabric width
        Friend StripeFLength As Double       'Fabric length
        Friend StripeWidth() As Double
        Friend StripeLength() As Double
        Friend LengthColor() As System.Drawing.Color
        Friend WidthColor() As System.Drawing.Color
        Friend NumHorzStripes As Integer
        Friend NumVertStripes As Integer
    End Structure

    ''' <summary>
    ''' An upper bound of 10 gives 11 slots, indexes 0 through 10, each Nothing until a control is
    ''' assigned.
    ''' </summary>
    Friend txtStripeLength(10) As FocusedTextBox.FocusedTextBox
    Friend txtStripeWidth(10) As FocusedTextBox.FocusedTextBox
    Friend cboLengthColor(10) As DevExpress.XtraEditors.ColorEdit
    Friend cboWidthColor(10) As DevExpress.XtraEditors.ColorEdit

    Friend udtStyle As NewStyle
    Friend udtSetting As NewSetting
    Friend udtMeas As NewMeas
    Friend udtDisplay As NewDisplayRes
    Friend udtLayout As NewLayoutSettings
    Friend udtStripe As NewStripePlaid
    Friend udtConstraint As NewConstraint
    ''' <summary>
    ''' New on a structure only yields its default value, the same as declaring it without New.
    ''' </summary>
    Friend udtNumStyles As New NumberOfStyles
    ''' <summary>
    ''' LoadSettings fills this from the Settings table and UpdateSettings writes it back.
    ''' </summary>
    Friend udtGlobal As NewGlobalSetting
    Friend udtText As NewTextSetting
    Friend Obj As NewObjectSetting
    Friend udtPrint As NewPrintSettings

    Friend Structure NumberOfStyles
        Friend Clothing As Integer
        Friend Accessories As Integer
        Friend Hats As Integer
        Friend Pockets As Integer
        Friend Applique As Integer
    End Structure

    ''' <summary>
    ''' Filled by GetScreenResolution with the primary screen's size in pixels.
    ''' </summary>
    Friend Structure NewDisplayRes
        Friend Width As Integer
        Friend Height As Integer
    End Structure

    Friend Structure NewGlobalSetting
        Friend ProgramTitle As String
        Friend Program As String
        Friend ProgramShortName As String
        Friend SkinName As String
        Friend LastUpdate As String
        '*** Units ***
        Friend iUnits As Integer             '1 = cm  2 = inches
        ''' <summary>
        ''' Set by LoadSettings to 2.54 for centimeters and 1 for inches.
        ''' </summary>
        Friend dUnits As Double
        ''' <summary>
        ''' Set together with sUnitsAbr to "Centimeters" and "cm" or to "Inches" and "in".
        ''' </summary>
        Friend sUnits As String
        Friend sYdUnits As String
        Friend sUnitsAbr As String
        '*** Current Version 
        Friend LicenseID As Integer
        Friend LicensePW As String
        Friend Name As String
        Friend Telephone As String
        Friend Email As String
        Friend SessionCode As String
        Friend ComputerID As Integer
        Friend WindowState As Integer       'User defined state of form - max, normal or min
        Friend RotateOnOpenFlag As Boolean
        ''' <summary>
        ''' LoadSettings replaces an empty value or "C:\" with the Patterns folder under
        ''' gsSystemPath.
        ''' </summary>
        Friend LastOpenPath As String
        Friend LastSavePath As String
        Friend RoundUnits As Integer           '1 = cm 3 = inches
        Friend ShowAllCharts As Boolean
        Friend OpenStyleName As String
        Friend OpenYC As Boolean
        Friend CurrPath As String
        Friend RotateFlag As Boolean
        Friend LaunchInstance As Boolean
        Friend LayoutName As String
        ''' <summary>
        ''' Each point and size is saved as separate integer columns; formMainSize and formMainPt
        ''' are refreshed from the main form just before saving.
        ''' </summary>
        Friend formDockerPt As System.Drawing.Point
        Friend formMainSize As Size
        Friend formMainPt As System.Drawing.Point
        Friend formHelpSize As Size
        Friend formHelpPt As System.Drawing.Point
        Friend formTextPt As System.Drawing.Point
    End Structure

    Friend Structure NewTextSetting
        Friend TextHeight As Double        'in inches !!
        Friend TextAngle As Double
        Friend FontName As String
        Friend TextColor As System.Drawing.Color
    End Structure

    Friend Structure NewObjectSetting
        Friend Layer As Integer
        Friend Color As System.Drawing.Color
        Friend Style As Integer
        'Width is the "line" width and not the width of the pattern
        Friend Width As Integer
        Friend Type As Integer
    End Structure

    Friend Structure NewPrintSettings
        Public PrintScale As Integer
        Public AllToBlack As Boolean
        ''' <summary>
        ''' A value of 0 is raised to 1 at the start of LoadSettings, before any stored value is
        ''' read.
        ''' </summary>
        Public LineWidth As Integer
        Public PrintScaleOn As Boolean
        Public TileSelectOn As Boolean
        Public PieceSelectOn As Boolean
        ''' <summary>
        ''' Held as a Short here but saved as an Integer parameter.
        ''' </summary>
        Public PrintMarkStyle As Short
        Public PrintSetup As Boolean
        Public PrintMarks As Boolean
    End Structure

    ''' <summary>
    ''' Holds coordinates as Double, unlike System.Drawing.Point, which holds integers.
    ''' </summary>
    Friend Structure Point2d
        Public X As Double
        Public Y As Double
    End Structure

    ''' <summary>
    ''' The structure is Public but its fields are Friend, so code outside the assembly can see the
    ''' type but not its members.
    ''' </summary>
    Public Structure NewConstraint
        Friend AllowCopy As Boolean
        Friend AllowFlip As Boolean
        Friend AllowHFlip As Boolean
        Friend AllowVFlip As Boolean
        Friend AllowRotate As Boolean
        Friend RotateAngle As Integer
        Friend AllowScale As Boolean
        Friend HorzScale As Integer
        Friend VertScale As Integer
        Friend AllowTilt As Boolean
        Friend MaxTilt As Integer
    End Structure

End Module
