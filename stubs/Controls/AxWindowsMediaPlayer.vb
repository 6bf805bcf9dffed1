' Stand-in for the media player ActiveX wrapper AxWMPLib.AxWindowsMediaPlayer: a plain control
' that plays nothing; it keeps the URL it is given and shows it as text. OcxState is kept as set.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private msURL As String = ""

        Public Property OcxState As AxHost.State

        Public Property URL As String
            Get
                Return msURL
            End Get
            Set(value As String)
                msURL = If(value, "")
                Text = msURL
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
