' ***********************************************************************************
'   Module:         modPrintHTML
' ***********************************************************************************
Imports System.IO
Imports DevExpress.Drawing.Printing
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native

Module modPrintHTML

    ' *********************************************************************************
    '   Procedure:          PrintRTFDocument
    '   Description:        Print the RTF document
    ' *********************************************************************************
    Friend Sub PrintRTFDocument(ByVal bModal As Boolean)
        Dim bModalMode As Boolean = True

        Try
            DirectCast(ctrlPrintSys.PreviewFormEx, XtraForm).AllowFormSkin = True
            DirectCast(ctrlPrintSys.PreviewFormEx, XtraForm).LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            DirectCast(ctrlPrintSys.PreviewFormEx, Form).MinimizeBox = False
            DirectCast(ctrlPrintSys.PreviewFormEx, Form).MaximizeBox = False
            DirectCast(ctrlPrintSys.PreviewFormEx, Form).ShowInTaskbar = False
            DirectCast(ctrlPrintSys.PreviewFormEx, Form).HelpButton = True
            ctrlPrintLink.CreateDocument()
            ' The document map command acts on the document that CreateDocument has just built.
            ctrlPrintLink.PrintingSystem.ExecCommand(PrintingSystemCommand.DocumentMap)

            ' bModalMode is True, so True opens a modal dialog that blocks until it is closed.
            ' False makes the preview an MDI child of frmMain and returns at once.
            Select Case bModal
                Case bModalMode
                    ctrlPrintLink.ShowPreviewDialog()
                Case Else
                    DirectCast(ctrlPrintSys.PreviewFormEx, Form).MdiParent = frmMain
                    ctrlPrintLink.ShowPreview()
            End Select

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    ' *********************************************************************************
    '   Procedure:              SetRTFPageStyle
    '   Description:            Set RTF page style - margins, paper size, units
    ' *********************************************************************************
    Friend Sub SetRTFPageStyle()
        Dim dLeftMgn As Single = 0.5
        Dim dRightMgn As Single = 0.5
        Dim dTopMgn As Single = 0.5
        Dim dBottomMgn As Single = 0.75


        Try
            Select Case udtGlobal.iUnits
                Case modConstants.unInch
                    rtfEdit.Document.Unit = DevExpress.Office.DocumentUnit.Inch
                    rtfEdit.Document.Sections(0).Page.PaperKind = DXPaperKind.Letter
                    rtfEdit.Document.Sections(0).Margins.Left = dLeftMgn
                    rtfEdit.Document.Sections(0).Margins.Right = dRightMgn
                    rtfEdit.Document.Sections(0).Margins.Top = dTopMgn
                    rtfEdit.Document.Sections(0).Margins.Bottom = dBottomMgn
                Case modConstants.unCM
                    ' These sit close to the inch margins: 0.5 in is 12.7 mm and 0.75 in is 19.05
                    ' mm.
                    dLeftMgn = 13
                    dRightMgn = 13
                    dTopMgn = 13
                    dBottomMgn = 19
                    rtfEdit.Document.Unit = DevExpress.Office.DocumentUnit.Millimeter
                    rtfEdit.Document.Sections(0).Page.PaperKind = DXPaperKind.A4
                    rtfEdit.Document.Sections(0).Margins.Left = dLeftMgn
                    rtfEdit.Document.Sections(0).Margins.Right = dRightMgn
                    rtfEdit.Document.Sections(0).Margins.Top = dTopMgn
                    rtfEdit.Document.Sections(0).Margins.Bottom = dBottomMgn
            End Select

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    ' *********************************************************************************
    '   Procedure:              RTFLoadDocument
    '   Description:            Load the RTF document into the rich text edit control
    ' *********************************************************************************
    Friend Sub RTFLoadDocument(ByVal filePath As String)
        Dim i As Integer
        Dim rtfServer As RichEditDocumentServer
        Dim sData As String

        Try
            rtfServer = New RichEditDocumentServer
            rtfServer.LoadDocument(filePath)

            i = 0

            Dim page As LayoutPage = rtfServer.DocumentLayout.GetPage(i)
            ' GetPage returns Nothing past the last page, so i ends as the page count. With three
            ' pages, indexes 0 to 2 are found, and GetPage(3) stops the loop at i = 3.
            While (page IsNot Nothing)
                i += 1
                page = rtfServer.DocumentLayout.GetPage(i)
            End While

            ' A single-page document is never trimmed.
            If i > 1 Then
                Dim pageAreas As LayoutPageAreaCollection = rtfServer.DocumentLayout.GetPage(i - 1).PageAreas
                ' The range starts one position before the last page's first area and ends where
                ' its last area ends, so it includes the character that breaks onto that page. For
                ' a first area at 100 and a last area at start 110 with length 10, the range
                ' starts at 99 with length 110 + 10 - 100 + 1 = 21 and ends at 120.
                Dim removeRange As DocumentRange = rtfServer.Document.CreateRange(pageAreas(0).Range.Start - 1, pageAreas(pageAreas.Count - 1).Range.Start + pageAreas(pageAreas.Count - 1).Range.Length - pageAreas(0).Range.Start + 1)
                sData = rtfServer.Document.GetText(removeRange)
                ' The range is deleted only when its text is nothing but line breaks and
                ' whitespace; any visible text keeps the page.
                If sData.Replace(vbCr, "").Replace(vbLf, "").Trim() = "" Then
                    rtfServer.Document.Delete(removeRange)
                End If
            End If

            Using ms = New MemoryStream()
                rtfServer.SaveDocument(ms, DocumentFormat.Rtf)
                ' SaveDocument leaves the stream at its end, so it is rewound before rtfEdit reads
                ' it.
                ms.Seek(0, SeekOrigin.Begin)
                rtfEdit.LoadDocument(ms, DocumentFormat.Rtf)
            End Using

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

    ' ********************************************************************************
    '   Procedure:          RTFAddPaginationFooter
    '   Description:        Add pagination footer and watermark logo stamp 
    '                       (Only on first section allowing other sections to be different)
    ' ********************************************************************************
    Friend Sub RTFAddPaginationFooter(ByVal sFooter As String, ByVal bWatermark As Boolean)
        Dim page As Field
        Dim characterProperties1 As CharacterProperties
        Dim paragraphProperties1 As ParagraphProperties
        Dim pic As Shape
        Dim DocumentRange As DocumentRange
        Dim sPath As String
        Dim i As Integer

        Try
            sPath = gsSystemPath & "\Contents\HTML\Images\wg-logo.png"
            rtfEdit.BeginUpdate()
            Dim firstSection As Section = rtfEdit.Document.Sections(0)
            Dim footerSubdocument As SubDocument = firstSection.BeginUpdateFooter()
            ' Every insertion goes at the footer's current end, so the order is text, space, page
            ' number, then logo.
            DocumentRange = footerSubdocument.InsertText(footerSubdocument.CreatePosition(footerSubdocument.Range.End.ToInt()), sFooter & " ")
            page = footerSubdocument.Fields.Create(footerSubdocument.CreatePosition(footerSubdocument.Range.End.ToInt()), "PAGE")

            If bWatermark Then
                If File.Exists(sPath) Then
                    pic = footerSubdocument.Shapes.InsertPicture(footerSubdocument.CreatePosition(footerSubdocument.Range.End.ToInt()), LoadImageFile(sPath))
                    ' CLng rounds to whole document units. On Letter paper in inches, 8.5 - 1.5
                    ' gives 7, and 11 - 0.5 = 10.5 rounds to the even value 10.
                    pic.Offset = New System.Drawing.PointF(CLng(firstSection.Page.Width - 1.5), CLng(firstSection.Page.Height - 0.5))
                End If
            End If

            ' Formatting runs after all insertions over the whole footer range, so the text, the
            ' page number and any logo share it.
            characterProperties1 = footerSubdocument.BeginUpdateCharacters(footerSubdocument.Range)
            characterProperties1.Bold = True
            characterProperties1.FontSize = 8
            characterProperties1.FontName = "Verdana"
            characterProperties1.ForeColor = Drawing.Color.DarkSlateGray
            footerSubdocument.EndUpdateCharacters(characterProperties1)

            paragraphProperties1 = footerSubdocument.BeginUpdateParagraphs(footerSubdocument.Range)
            paragraphProperties1.Alignment = ParagraphAlignment.Center
            footerSubdocument.EndUpdateParagraphs(paragraphProperties1)

            firstSection.DifferentFirstPage = False

            ' The PAGE field is refreshed before the footer edit closes, so it shows a number.
            footerSubdocument.Fields.Update()
            firstSection.EndUpdateFooter(footerSubdocument)
            rtfEdit.EndUpdate()

            ' Link first section footer to next if there is other sections to be different (No header prior to first section)
            For i = 1 To (rtfEdit.Document.Sections.Count - 1)

                Dim nextSection As Section = rtfEdit.Document.Sections(i)
                ' 0.25 is in whatever unit rtfEdit.Document.Unit holds at this point.
                nextSection.Margins.Top = 0.25
                nextSection.LinkFooterToPrevious()
                nextSection.DifferentFirstPage = False
            Next

        Catch ex As Exception
            Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try
    End Sub

End Module
