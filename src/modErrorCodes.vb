Imports ZennoNo.modStructures
Imports ZennoNo.modGlobals
Imports ZennoNo.modUtilities
Imports System.IO


''' <summary>
''' Formats diagnostic reports from program-wide globals and writes them under gsSystemPath,
''' appending to error.txt but replacing messages.txt on every write.
''' </summary>
Module modErrorCodes

    ''' <summary>
    ''' Builds the full report and shows it in CustomBox with a support note added, then appends the
    ''' report to error.txt through ErrorLog.
    ''' </summary>
    Friend Sub GeneralError(routineName As String, theError As Exception)
        ' Custom error code for error handling

        Dim errorMessage As String = ""
        Dim msg As String = ""
        Dim iRet As Integer = 0

        Dim st As StackTrace = New StackTrace(theError, True)
        ' The last five characters of the trace text are reported as the line number, so a longer
        ' number or a trace without line info gives a cut or unrelated tail. Right returns the
        ' whole string when it is shorter than five.
        Dim sLineNumber As String = Microsoft.VisualBasic.Right(st.ToString, 5)

        errorMessage = udtGlobal.ProgramTitle & vbNewLine
        errorMessage &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        errorMessage = errorMessage & gsWinVer & vbNewLine
        errorMessage &= "Current Culture: " & gsCurrCulture & vbNewLine
        ' The units line appears only when iUnits equals unCM and gbCommaSep is set.
        If udtGlobal.iUnits = modConstants.unCM And gbCommaSep Then errorMessage &= "Units: " & udtGlobal.sUnits & " Decimal Setting: Comma" & vbNewLine
        errorMessage = errorMessage & "Location: " & gsSystemPath & vbNewLine
        errorMessage &= "Date: " & DateString & " Time: " & TimeString & vbNewLine & vbNewLine
        ' Err.Number comes from the VB Err object, not from theError.
        errorMessage = errorMessage & "Error " & Err.Number & ": " & routineName & vbNewLine
        errorMessage = errorMessage & "Error Line Number: " & sLineNumber & vbNewLine
        errorMessage = errorMessage & "Error: " & theError.Message & vbNewLine

        If theError.InnerException IsNot Nothing Then
            errorMessage = errorMessage & "Error - Inner: " & theError.InnerException.Message & vbNewLine
        End If

        errorMessage = errorMessage & "Source: " & theError.Source & vbNewLine

        msg = vbNewLine & "This program has generated an error message.  To contact us, please " &
              "choose Create Support Ticket from the Help menu and follow the instructions." &
              "  Please DO NOT uninstall your program unless instructed by our support staff."

        ' The support note goes only into the dialog text; msg is never added to errorMessage, so
        ' the log holds only the diagnostic part.
        iRet = CustomBox(errorMessage & msg, modConstants.MsgBoxOk)

        errorMessage += vbNewLine & "*****************************************"

        ErrorLog(errorMessage, False)

    End Sub

    ''' <summary>
    ''' A lighter report with no dialog, stack line or inner exception, marked "ND Error". It goes
    ''' to MessageLog, which replaces messages.txt, so only the latest such report survives.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(routineName As String, theError As Exception)
        ' Custom error code for error handling
        Dim errorMessage As String = ""
        Dim msg As String = ""

        errorMessage = udtGlobal.ProgramTitle & vbNewLine
        errorMessage &= "Update: " & udtGlobal.LastUpdate & vbNewLine
        errorMessage = errorMessage & gsWinVer & vbNewLine
        errorMessage = errorMessage & "Location: " & gsSystemPath & vbNewLine
        errorMessage = errorMessage & "Current Culture: " & gsCurrCulture & vbNewLine
        If udtGlobal.iUnits = modConstants.unCM And gbCommaSep = True Then errorMessage &= "Decimal Setting: Comma" & vbNewLine
        errorMessage = errorMessage & "Date: " & DateString & " Time: " & TimeString & vbNewLine & vbNewLine
        errorMessage = errorMessage & "ND Error " & Err.Number & ": " & routineName & vbNewLine
        errorMessage = errorMessage & "Error: " & theError.Message & vbNewLine
        errorMessage = errorMessage & "Source: " & theError.Source & vbNewLine

        errorMessage += vbNewLine & "*****************************************"

        MessageLog(errorMessage, False)

    End Sub

    Friend Sub ErrorLog(ErrorMsg As String, bShowFile As Boolean)
        ' Routine to write the error message to the ERROR.TXT file
        Dim ErrorPath As String = ""
        ' Fixed at False, so error.txt is never deleted here and every report is appended to it.
        Dim bDeleteFirst As Boolean = False

        ErrorPath = gsSystemPath & "\error.txt"

        If File.Exists(ErrorPath) And bDeleteFirst Then
            Kill(ErrorPath)
        End If

        ' Append the data to the errorlog
        FileOpen(1, ErrorPath, OpenMode.Append)

        ' WriteLine puts the string inside double quotes in the file and ends the record with a
        ' newline.
        WriteLine(1, ErrorMsg)

        ' Close the file.
        FileClose(1)

        ' Show the error
        If bShowFile Then
            If File.Exists(ErrorPath) Then Process.Start(ErrorPath)
        End If
    End Sub

    ''' <summary>
    ''' Goes through MessageLog, so it overwrites whatever messages.txt held, including an earlier
    ''' GeneralErrorNoDialog report.
    ''' </summary>
    Friend Sub GeneralMessageNoDialog(routineName As String, sMsg As String)
        ' Custom error code for message handling
        Dim sMsgText As String = ""

        sMsgText = udtGlobal.ProgramTitle & vbNewLine
        sMsgText &= "Date: " & DateString & " Time: " & TimeString & vbNewLine & vbNewLine
        sMsgText &= "Message: " & sMsg & vbNewLine

        sMsgText += vbNewLine & "*****************************************"

        MessageLog(sMsgText, False)

    End Sub

    Friend Sub MessageLog(ErrorMsg As String, bShowFile As Boolean)
        ' Routine to write the message to the MESSAGE.TXT file
        ' This overwrites the current file.....
        Dim ErrorPath As String = ""
        ' True here, so the old messages.txt is deleted and Append then creates a fresh file that
        ' holds only this message.
        Dim bDeleteFirst As Boolean = True

        ErrorPath = gsSystemPath & "\messages.txt"

        If File.Exists(ErrorPath) And bDeleteFirst Then
            Kill(ErrorPath)
        End If

        ' Append the data to the errorlog
        FileOpen(1, ErrorPath, OpenMode.Append)

        WriteLine(1, ErrorMsg)

        ' Close the file.
        FileClose(1)

        ' Show the error
        If bShowFile Then
            If File.Exists(ErrorPath) Then Process.Start(ErrorPath)
        End If
    End Sub

End Module
