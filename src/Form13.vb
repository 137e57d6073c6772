' Lets the user choose an interface language and applies it to other forms. On load, the language
' list is read from lingue.txt in the all-users application data folder. Picking an entry stores
' that language's code in variabilelingua and writes it to setuplingue.txt. Button1 then reads
' it-gen.txt from that language's folder into generale, copies those strings onto menus in
' MDIParent1 and onto Form8, and hides this form. Button1 relies on variabilelingua already being
' set.
Imports System.IO
Imports System.Text
Public Class Form13
    ''' <summary>
    ''' Language codes, kept in the same order as the ListBox1 entries, so a list index is also an
    ''' index into this array.
    ''' </summary>
    Public lingua(100) As String
    Private Sub Form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim miniriga As String, x As Object
        Dim cont As Integer
        ' CARICA LE LINGUE
        Dim fIn As StreamReader
        fIn = New StreamReader(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Lingua\lingue.txt", System.Text.Encoding.UTF8)
        ListBox1.Items.Clear()
        ' Starts at -1 so the first accepted line goes into slot 0, matching the first ListBox
        ' item.
        cont = -1
        Do

            miniriga = fIn.ReadLine()

            Try
                ' At end of file miniriga is Nothing, so Length throws, the empty Catch skips it
                ' and the Until test ends the loop.
                If miniriga.Length > 2 Then
                    cont += 1
                    ' A line such as "en-English" splits on the hyphen into a code, "en", stored
                    ' in lingua, and a display name, "English", shown in the list.
                    x = miniriga.Split("-")
                    lingua(cont) = x(0)
                    ListBox1.Items.Add(x(1))

                End If
            Catch ex As Exception
            End Try
        Loop Until miniriga Is Nothing
        fIn.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim fs As FileStream
        variabilelingua = lingua(ListBox1.SelectedIndex)
        ' STAMPA SU FILE LA LINGUA
        Dim nomef As String
        nomef = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Lingua\setuplingue.txt"
        ' File.Create replaces any earlier file, so only the latest choice is kept. GetBytes
        ' writes no byte-order mark, so the file holds just the code's bytes.
        fs = File.Create(nomef)
        ' Writes file.
        Dim info As Byte() = (New UTF8Encoding(True)).GetBytes(variabilelingua)
        fs.Write(info, 0, info.Length)
        fs.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim fIn As Object
        fIn = New StreamReader(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Lingua\" & variabilelingua & "\it-gen.txt", System.Text.Encoding.UTF8)
        Dim miniriga As Object
        Dim cont As Integer
        cont = 0
        Do
            miniriga = fIn.ReadLine()
            Try
                ' Slot 0 is never used, so generale(n) holds line n of it-gen.txt. For example,
                ' generale(96) is the 96th line. The final Nothing is also stored one slot past
                ' the last line.
                cont += 1 : ReDim Preserve generale(cont) : generale(cont) = miniriga

            Catch ex As Exception
            End Try
        Loop Until miniriga Is Nothing
        fIn.Close()
        MDIParent1.FileMenu.Text = generale(1)
        MDIParent1.StampaToolStripMenuItem.Text = generale(2)
        MDIParent1.StampaValutazioneToolStripMenuItem.Text = generale(96)
        MDIParent1.GuidaToolStripMenuItem.Text = generale(103)
        MDIParent1.ChecklistToolStripMenuItem.Text = generale(98)
        MDIParent1.ToolsMenu.Text = generale(97)
        MDIParent1.OpenToolStripMenuItem.Text = generale(99)
        MDIParent1.SaveToolStripMenuItem.Text = generale(100)
        MDIParent1.SaveAsToolStripMenuItem.Text = generale(101)
        MDIParent1.ExitToolStripMenuItem.Text = generale(102)

        '  RIMUOVE MDI CICLO DI SENNINGS
        MDIParent1.Panel1.Visible = False

        cicli = 0
        ' CARICA TRW
        Dim miniriga2, dato1, dato2 As String, x As Array, dato3 As Object
        fIn = New StreamReader(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData & "\Lingua\" & variabilelingua & "\trw.txt", System.Text.Encoding.UTF8)
        MDIParent1.TreeView1.Nodes.Clear()
        Do
            miniriga = fIn.ReadLine()
            x = Split(miniriga, ";")
            ' Empty lines are skipped; every other line needs at least four semicolon-separated
            ' fields.
            If miniriga <> "" Then
                dato1 = x(0)
                dato2 = x(1)
                miniriga2 = x(2)
                dato3 = x(3)
                If dato2 = "0" Then
                End If
            End If
        Loop Until miniriga Is Nothing
        fIn.Close()

        Form8.Text = generale(46)
        Form8.Button1.Text = generale(47)
        Form8.Button2.Text = generale(48)
        Form8.Button3.Text = generale(49)
        Form8.Button4.Text = generale(50)
        Form8.Button5.Text = generale(78)

        ' Sizes Form8 from where Button4 sits, so the form grows with its layout.
        Form8.Width = Form8.Button4.Left + 250
        Form8.Height = Form8.Button4.Top + 200

        ' Hidden rather than closed, so the form instance and its lingua array remain.
        Me.Hide()

    End Sub

End Class
