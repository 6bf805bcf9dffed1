' Stand-in for the third-party FocusedTextBox.FocusedTextBox control: a plain TextBox with the
' properties the forms' designers set. Behaviour kept plain: EnterFocusColor is the back colour
' while focused, Mandatory shows MandatoryColor while empty, NumericOnly / CharacterOnly filter key
' presses, ReplaceApostrophe turns a typed ' into ’, EnterKey moves focus on with the Enter key.
Imports System.Drawing
Imports System.Windows.Forms

Namespace FocusedTextBox

    Public Class FocusedTextBox
        Inherits TextBox

        Public Property EnterFocusColor As Color = Color.Empty
        Public Property MandatoryColor As Color = Color.Empty
        Public Property Mandatory As Boolean
        Public Property NumericOnly As Boolean
        Public Property CharacterOnly As Boolean
        Public Property ReplaceApostrophe As Boolean
        ' Kept as set; the stand-in gives it no behaviour of its own.
        Public Property ReplaceChar As Boolean
        Public Property EnterKey As Boolean

        Private mcBack As Color = Color.Empty   ' the back colour set from outside
        Private mbOwnColour As Boolean
        Private mbIn As Boolean

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            If Not mbOwnColour Then mcBack = BackColor
            MyBase.OnBackColorChanged(e)
        End Sub

        Private Sub ShowColour()
            Dim c As Color = mcBack
            If mbIn AndAlso Not EnterFocusColor.IsEmpty Then
                c = EnterFocusColor
            ElseIf Mandatory AndAlso Text = "" AndAlso Not MandatoryColor.IsEmpty Then
                c = MandatoryColor
            End If
            mbOwnColour = True
            BackColor = c
            mbOwnColour = False
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            mbIn = True
            ShowColour()
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            mbIn = False
            ShowColour()
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Mandatory Then ShowColour()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If EnterKey AndAlso e.KeyCode = Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                If Parent IsNot Nothing Then Parent.SelectNextControl(Me, True, True, True, True)
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim ch As Char = e.KeyChar
            If Not Char.IsControl(ch) Then
                If NumericOnly AndAlso Not (Char.IsDigit(ch) OrElse ch = "."c OrElse ch = "-"c) Then
                    e.Handled = True
                ElseIf CharacterOnly AndAlso Not (Char.IsLetter(ch) OrElse ch = " "c) Then
                    e.Handled = True
                ElseIf ReplaceApostrophe AndAlso ch = "'"c Then
                    e.KeyChar = ChrW(&H2019)
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

    End Class

End Namespace
