Imports System.IO

Public Class StartTests
    ''' <summary>
    ''' Example.Main shows the about box, then the language dialog, then runs Form8 labelled in the
    ''' chosen language; Form8's Lingua button switches the labels to another one.
    ''' </summary>
    <Fact>
    Public Sub StartShowsFormsInTurnAndLinguaSwitchesLanguage()
        InstallProgramFiles()
        ' A line of two characters or fewer is skipped, and the codes stay in step with the list.
        File.WriteAllText(Path.Combine(Data, "Lingua", "lingue.txt"), "it-Italiano" & vbLf & "x" & vbLf & "en-English" & vbLf)
        ' The steps read labels from these default form instances, the same ones the program
        ' shows.
        Dim forms = Global.WindowsApplication1.My.MyProject.Forms
        Dim items As String = Nothing
        Dim english As String() = Nothing, italian As String() = Nothing, width As Integer, menus As String = Nothing
        ' choose builds a step that waits for Form13, records its list entries, selects the named
        ' language and presses Button1.
        Dim choose = Function(name As String) As Func(Of Boolean)
                         Return Function()
                                    Dim dialog = Shown(Of Form13)()
                                    If dialog Is Nothing Then Return False
                                    items = String.Join(",", dialog.ListBox1.Items.Cast(Of String))
                                    dialog.ListBox1.SelectedItem = name
                                    Click(dialog.Button1)
                                    Return True
                                End Function
                     End Function
        ' Captures Form8's caption, two button texts and setuplingue.txt, whose content is the
        ' code of the language last chosen.
        Dim labels = Function() New String() {forms.Form8.Text, forms.Form8.Button1.Text, forms.Form8.Button5.Text,
                                              File.ReadAllText(Path.Combine(Data, "Lingua", "setuplingue.txt"))}

        ' The steps run while Example.Main blocks in its message loop; each returns False until
        ' its form appears, so they follow the program's own order.
        Steps(Function()
                  Dim box = Shown(Of AboutBox1)()
                  If box Is Nothing Then Return False
                  box.Close()
                  Return True
              End Function,
              choose("English"),
              Function()
                  ' Waits until Form8 is visible and Form13 has closed, so the English labels are
                  ' already applied.
                  If Shown(Of Form8)() Is Nothing OrElse Shown(Of Form13)() IsNot Nothing Then Return False
                  english = labels()
                  ' Distance from Button4's left edge to Form8's right edge, expected to be 250.
                  width = forms.Form8.Width - forms.Form8.Button4.Left
                  With forms.MDIParent1
                      menus = String.Join(",", .FileMenu.Text, .StampaToolStripMenuItem.Text, .ToolsMenu.Text, .GuidaToolStripMenuItem.Text, .ExitToolStripMenuItem.Text, .Panel1.Visible)
                  End With
                  ' Button5 is the Lingua button; Click posts the click, so the Form13 that it
                  ' opens is answered by the next step.
                  Click(forms.Form8.Button5)
                  Return True
              End Function,
              choose("Italiano"),
              Function()
                  If Shown(Of Form13)() IsNot Nothing Then Return False
                  italian = labels()
                  ' Closing Form8 lets Example.Main return, after which the asserts run.
                  forms.Form8.Close()
                  Return True
              End Function)
        Example.Main()

        ' Entries show the name after the dash, so it-Italiano is listed as Italiano.
        Assert.Equal("Italiano,English", items)
        Assert.Equal({"Eraab access", "Create new evaluation", "Language", "en"}, english)
        Assert.Equal(250, width)
        ' Panel1.Visible is joined as False, so the panel is hidden while Form8 is shown.
        Assert.Equal("&File,Print,&Tools,&Guide,E&xit,False", menus)
        Assert.Equal({"Accesso Eraab", "Crea nuova valutazione", "Lingua", "it"}, italian)
    End Sub
End Class
