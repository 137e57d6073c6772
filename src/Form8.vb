' A start window whose buttons create a new .eab file by copying db1.mdb from the startup folder,
' open an existing one, open a PDF guide, show Form13 again, or end the program. Creating or
' opening stores the chosen path in nomefera and sets apertura to 0 for new or 1 for opened, then
' closes the window. Opening also runs caricad, which reads the attiva table of that file through
' JET OLE DB and sets flags in shared arrays indexed by each row's cicloc.
Imports System.Data.OleDb


Public Class Form8


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        apertura = 0
        Dim fd As SaveFileDialog = New SaveFileDialog()
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dim strFileName As String

        fd.Filter = "File di Eraab (*.eab)|*.eab|Tutti i file (*.*)|*.*"

        ' If the dialog is cancelled, strFileName stays Nothing, which VB compares equal to "", so
        ' no copy is made and the method exits below.
        If fd.ShowDialog(Me) = DialogResult.OK Then
            strFileName = fd.FileName
        End If
        nomefera = strFileName
        Try
            ' An existing file is never overwritten, but the window still closes with apertura 0.
            If strFileName <> "" AndAlso System.IO.File.Exists(nomefera) = False Then
                System.IO.File.Copy(Application.StartupPath & "\db1.mdb", nomefera, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If strFileName = "" Then
            Exit Sub
        Else
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = generale(46)
        Button1.Text = generale(47)
        Button2.Text = generale(48)
        Button3.Text = generale(49)
        Button4.Text = generale(50)
        Button5.Text = generale(78)

        ' The size follows Button4's position, e.g. Left 300 and Top 200 give a 550 by 400 window.
        Me.Width = Button4.Left + 250
        Me.Height = Button4.Top + 200

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        End
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        apertura = 0
        'qui devo selezionare il file da aprire
        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        fd.Filter = "File di testo (*.eab)|*.eab|Tutti i file (*.*)|*.*"

        If fd.ShowDialog(Me) = DialogResult.OK Then

            nomefera = fd.FileName
            apertura = 1
            caricad()
        ElseIf nomefera = "" Then
            Exit Sub
        End If
        Me.Close()


    End Sub

    Public Sub caricad()
        Dim condi As String = "Provider=Microsoft.JET.OLEDB.4.0;Data Source="
        condi = condi + nomefera
        Dim cn1 As OleDbConnection
        Dim cn As OleDbConnection
        ' Two connections to the same file are needed because the reader on cn1 stays open while
        ' attiva is queried on cn.
        cn = New OleDbConnection( _
        condi)
        cn1 = New OleDbConnection( _
        condi)
        cn1.Open()
        Dim cm As OleDbCommand
        Dim cm3 As OleDbCommand
        Dim dr As OleDbDataReader
        Dim dr3 As OleDbDataReader
        cm = New OleDbCommand("SELECT * FROM 5 order by id asc", cn1)
        dr = cm.ExecuteReader()
        cn.Open()
        Dim parti As Object
        Dim sender As Object
        Dim cicloc As Object
        Dim selezione As Object

        ' For each row of table 5, the whole attiva table is read again; the id read here is
        ' replaced by each attiva row's cicloc before use.
        While dr.Read()
            cicloc = dr("id")
            cm3 = New OleDbCommand("SELECT * FROM attiva", cn)
            dr3 = cm3.ExecuteReader()

            While dr3.Read()
                sender = dr3("sender")
                cicloc = dr3("cicloc")
                selezione = dr3("selezione")
                ' For example "Fp9-27-1" gives parti {"Fp9","27","1"}, so attiva(9, 27) is set
                ' along with ocrasi, sindexsi and halsi at cicloc.
                parti = Split(sender, "-")

                If parti(0) = "Fp8" Then
                    If sender = "Fp8-1-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1

                        halsi(cicloc) = 1
                        attiva(8, parti(1)) = 1
                    End If

                    ' Differs from Fp8-1-1 only by also setting rulasi.
                    If sender = "Fp8-2-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1
                        halsi(cicloc) = 1
                        rulasi(cicloc) = 1
                        attiva(8, parti(1)) = 1
                    End If

                End If

                If parti(0) = "Fp9" Then
                    ' Only this sender sets nioshattivo, and no other flag; senders not listed
                    ' here are ignored.
                    If sender = "Fp9-12-1" Then
                        nioshattivo(cicloc) = 1

                        attiva(9, parti(1)) = 1
                    End If
                    If sender = "Fp9-27-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1
                        halsi(cicloc) = 1

                        attiva(9, parti(1)) = 1
                    End If

                    If sender = "Fp9-29-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1
                        halsi(cicloc) = 1


                        attiva(9, parti(1)) = 1
                    End If
                    If sender = "Fp9-34-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1
                        halsi(cicloc) = 1

                        attiva(9, parti(1)) = 1
                    End If
                    If sender = "Fp9-35-1" Then
                        ocrasi(cicloc) = 1
                        sindexsi(cicloc) = 1
                        halsi(cicloc) = 1

                        attiva(9, parti(1)) = 1
                    End If
                End If

            End While
            dr3.Close()

        End While
        dr.Close()
        cn.Close()
        cn1.Close()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim process As New Process()

        process.StartInfo.FileName = Application.StartupPath & "\Guida_ERA_abbigliamento.pdf"
        ' The PDF opens with whatever program the system associates with it.
        process.StartInfo.Verb = "open"
        process.Start()
        process = Nothing

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' giasettato is set before Form13 opens, so Form13 can tell it was reached from this
        ' button.
        giasettato = 1
        Form13.ShowDialog()

    End Sub




End Class
