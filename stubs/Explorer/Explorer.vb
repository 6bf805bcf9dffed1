' Stand-in for the system's file browser (explorer.exe), which the program starts with a folder
' (Home > Folder, Finish Patterns > Folder): a window titled with the folder, listing its
' subfolders and files.
Imports System.IO
Imports System.Windows.Forms

Module Explorer

    Sub Main(args As String())
        Dim sFolder As String = String.Join(" ", args)
        Dim lst As New ListBox With {.Dock = DockStyle.Fill}
        For Each sEntry As String In Directory.GetDirectories(sFolder)
            lst.Items.Add(Path.GetFileName(sEntry) & "/")
        Next
        For Each sEntry As String In Directory.GetFiles(sFolder)
            lst.Items.Add(Path.GetFileName(sEntry))
        Next
        Dim frm As New Form With {.Text = sFolder, .Width = 600, .Height = 400}
        frm.Controls.Add(lst)
        Application.Run(frm)
    End Sub

End Module
