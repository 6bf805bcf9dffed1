' Stand-in for the enumerations of the rich-edit and printing library that the program names:
' DXPaperKind, DocumentUnit, DocumentFormat, ParagraphAlignment and PrintingSystemCommand.

Namespace DevExpress.Drawing.Printing
    ''' <summary>Paper sizes a section can take.</summary>
    Public Enum DXPaperKind
        Letter = 1
        A4 = 9
    End Enum
End Namespace

Namespace DevExpress.Office
    ''' <summary>The unit in which a document's margins, page sizes and offsets are read and set.
    ''' Document (1/300 inch) is the unit a new document starts with.</summary>
    Public Enum DocumentUnit
        Document = 0
        Inch = 1
        Millimeter = 2
    End Enum
End Namespace

Namespace DevExpress.XtraRichEdit
    ''' <summary>File formats a document is loaded from and saved to.</summary>
    Public Enum DocumentFormat
        Rtf = 2
        Html = 3
        OpenXml = 4
    End Enum
End Namespace

Namespace DevExpress.XtraRichEdit.API.Native
    Public Enum ParagraphAlignment
        Left = 0
        Center = 2
    End Enum
End Namespace

Namespace DevExpress.XtraPrinting
    Public Enum PrintingSystemCommand
        DocumentMap = 1
    End Enum
End Namespace
