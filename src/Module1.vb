''' <summary>
''' Values shared by the forms: the open evaluation, the loaded language and the flags that
''' caricad reads from an evaluation file, indexed by cycle.
''' </summary>
Module Module1
    ' 1 when an existing evaluation was opened, 0 for a new one.
    Public apertura As Integer
    ' Path of the evaluation file (.eab).
    Public nomefera As String
    ' Line n of Lingua\<code>\it-gen.txt is generale(n).
    Public generale() As String
    ' Code of the chosen language, e.g. "it".
    Public variabilelingua As String
    ' 1 once the language is chosen again from Form8.
    Public giasettato As Integer
    Public cicli As Integer
    Public ocrasi(100) As Integer
    Public sindexsi(100) As Integer
    Public halsi(100) As Integer
    Public rulasi(100) As Integer
    Public nioshattivo(100) As Integer
    ' attiva(form, control) is 1 for each control of form Fp8 or Fp9 that the file activates.
    Public attiva(9, 100) As Integer
End Module
