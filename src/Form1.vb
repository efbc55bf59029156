' A Windows Forms tool that lists the contents of one folder, taken from the first command-line
' argument or else C:\, into a text box, which can then be copied to the clipboard or saved as a
' text file. listeur rebuilds the whole listing from scratch and stores the folder path in pathF.
' It runs on load, on every timer tick and whenever an option checkbox changes. The save button
' reads pathF, so it relies on listeur having run first.
Imports System.IO


Public Class Form1

#Region " Fonctions "

	''' <summary>
	''' Set by each listeur run and reused by Button1_Click to build the output file name.
	''' </summary>
	Dim pathF As String
    ''' <summary>
    ''' With CheckBox_extension unchecked, "report.txt" becomes "report". With a full path, the
    ''' directory part is kept.
    ''' </summary>
    Function getext(nomFile As String) As String
        If CheckBox_extension.Checked = False Then
            Return Path.ChangeExtension(nomFile, Nothing)
        Else
            Return nomFile
        End If
        
    End Function

    ''' <summary>
    ''' The unit is picked by the first threshold the size reaches, then the size is divided by its
    ''' power of 1000. Example: 5000000 bytes does not reach 9999999, so it falls to the Kb branch
    ''' and shows as "5000 Kb".
    ''' </summary>
    Function GetSizeReadable(ByVal i As Long)

        Dim Unit As String
        Dim rSize As Double

        ' The string literals are converted to numbers for the comparison with the Long.
        If i >= "9999999999999999999" Then
            Unit = "Eb"
            rSize = 1000000000000000000
        ElseIf i >= "9999999999999999" Then
            Unit = "Pb"
            rSize = 1000000000000000
        ElseIf i >= "9999999999999" Then
            Unit = "Tb"
            rSize = 1000000000000
        ElseIf i >= "9999999999" Then
            Unit = "Gb"
            rSize = 1000000000
        ElseIf i >= "9999999" Then
            Unit = "Mb"
            rSize = 1000000
        ElseIf i >= "9999" Then
            Unit = "Kb"
            rSize = 1000
        Else
            ' The B is a literal in the format, so 512 gives "512 B".
            Return i.ToString("0 B")
        End If

        ' The quotient is a Double, so 12345 bytes gives 12.345 and is shown as "12.345 Kb".
        Return (i / rSize).ToString("0.### ") & Unit

    End Function
     
    ''' <summary>
    ''' Each option checkbox is read during the pass, so toggling one requires a full rebuild, which
    ''' is why every handler calls this.
    ''' </summary>
    Sub listeur()
        Try
            TextBox1.Text = ""
            ProgressBar.Value = 0

            Dim arguments As String()
            arguments = Environment.GetCommandLineArgs()
            pathF = "C:\"
            ' Element 0 is the program's own path, so the folder comes from element 1.
            If arguments.Length > 1 Then
                pathF = arguments(1)
            End If
            
            Dim MyDirInfo As New System.IO.DirectoryInfo(pathF)
            Dim repertoires As String()
            repertoires = IO.Directory.GetDirectories(pathF)

            Dim fichiers As FileInfo()
            fichiers = MyDirInfo.GetFiles("*.*")
            Dim dossiers As DirectoryInfo()
            dossiers = MyDirInfo.GetDirectories("*.*")

            Label_nb_fichiers.Text = "(" & fichiers.Length.ToString & ")"
            Label_nb_dossiers.Text = "(" & dossiers.Length.ToString & ")"

            ' One step per file and per directory, so the bar fills only when both kinds are
            ' listed.
            ProgressBar.Maximum = dossiers.Length + fichiers.Length

            If CheckBox_fichiers.Checked = True Then
                ' Each line is built as optional date, name, then optional " - size", and ends
                ' with CRLF.
                For Each Fi As System.IO.FileInfo In MyDirInfo.GetFiles

                    If CheckBox_date.Checked = True Then
                        TextBox1.Text = TextBox1.Text & Fi.LastWriteTime.ToString & " "
                    End If
                    If CheckBox_racine.Checked = True Then
                        TextBox1.Text = TextBox1.Text & getext(Fi.FullName)

                    Else
                        TextBox1.Text = TextBox1.Text & getext(Fi.Name)
                    End If
                    If CheckBox_taille.Checked = True Then
                        TextBox1.Text = TextBox1.Text & " - " & GetSizeReadable(Fi.Length)

                    End If

                    ProgressBar.Value = ProgressBar.Value + 1

                    TextBox1.Text = TextBox1.Text & vbCrLf
                Next

            End If

            If CheckBox_dossiers.Checked = True Then

                For Each repertoire As String In repertoires

                    If CheckBox_racine.Checked = True Then
                        TextBox1.Text = TextBox1.Text & "[" & repertoire & "]"

                    Else
                    
                        ' "C:\Users\Docs" yields "[Docs]".
                        TextBox1.Text = TextBox1.Text & "[" & repertoire.Split(Path.DirectorySeparatorChar).Last & "]"
                    End If

                    ProgressBar.Value = ProgressBar.Value + 1
                    TextBox1.Text = TextBox1.Text & vbCrLf
                Next

            End If
            ' Forces the bar to full even when a checkbox skipped one of the loops.
            ProgressBar.Value = ProgressBar.Maximum
            
           
        Catch ex As IndexOutOfRangeException

        Catch ex As IOException
            ' The error text replaces the listing, so a later save writes the message instead.
            TextBox1.Text = ex.Message
        Catch ex As UnauthorizedAccessException
            TextBox1.Text = ex.Message
        End Try

    End Sub


#End Region

#Region " FORMULAIRE CHARGEMENT "
    
    ''' <summary>
    ''' The browser is shrunk to 1x1 so it stays out of sight until the link is clicked.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Width = 1
        WebBrowser1.Height = 1

        Try
            If Dir("c:\windows\listing_lanledex.exe", FileAttribute.Normal) <> "" Then
            End If
        Catch ex As IndexOutOfRangeException

        End Try
        ' Fills the list at startup and sets pathF before any save can happen.
        listeur()
    End Sub

#End Region

#Region "BOUTONS"

    ''' <summary>
    ''' Rescans the folder on every tick, which discards the text box contents and resets the
    ''' progress bar.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        listeur()
    End Sub

    ''' <summary>
    ''' Every option change triggers a fresh scan rather than filtering existing text.
    ''' </summary>
    Private Sub CheckBox_dossiers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_dossiers.CheckedChanged
        listeur()
    End Sub

    Private Sub CheckBox_fichiers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_fichiers.CheckedChanged
        listeur()
    End Sub

    Private Sub CheckBox_racine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_racine.CheckedChanged
        listeur()
    End Sub

    Private Sub CheckBox_taille_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_taille.CheckedChanged
        listeur()
    End Sub

    Private Sub CheckBox_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_date.CheckedChanged
        listeur()
    End Sub

    Private Sub CheckBox_extension_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_extension.CheckedChanged
        listeur()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Clipboard.SetDataObject(TextBox1.Text)
        MsgBox("La liste a été copiée dans le presse papier", vbInformation, "Copié")
    End Sub

    ''' <summary>
    ''' The file sits beside the folder, so "D:\Photos" saves to "D:\Photos.txt", and the default
    ''' "C:\" gives "C:\.txt".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            System.IO.File.WriteAllText(pathF + ".txt", TextBox1.Text)
            MsgBox("La liste a été enregistrée dans le fichier " & pathF + ".txt", vbInformation, "Enregistré")
        Catch ex As UnauthorizedAccessException
            MsgBox(ex.Message, vbCritical, "Erreur")
        Catch ex As IOException
            MsgBox(ex.Message, vbCritical, "Erreur")
        End Try

    End Sub
    
#End Region

    ''' <summary>
    ''' Fixed margins keep the text box and progress bar tracking the form's size.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        TextBox1.Width = Me.Width - 15
        ProgressBar.Width = Me.Width - 16
        TextBox1.Height = Me.Height - 138
        ProgressBar.Top = Me.Height - 61
    End Sub


    ''' <summary>
    ''' Shows the browser at full form size by resizing both the browser and the form to 800x400.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        WebBrowser1.Top = 0
        WebBrowser1.Left = 0

        WebBrowser1.Width = 800
        WebBrowser1.Height = 400
        Width = 800
        Height = 400

        WebBrowser1.ScrollBarsEnabled = True
    End Sub
End Class
