Imports System.Reflection
Imports RCAddInMultiPrintVB
Imports RootPro.RootProCAD

''' <summary>
''' Form1 as the program joins it: created with an application of the stand-in and shown, so that
''' its Load handler runs, then driven through its controls as a user does.
''' </summary>
Friend Class FormDriver
    Implements IDisposable

    Public ReadOnly App As New RootProCADApplication()
    Public ReadOnly Form As Form1

    Public Sub New()
        Form = New Form1(App)
        Form.Show()
    End Sub

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Presses a button while a timer hands the first dialog that opens over Form1 to answer (a
    ''' message box is closed). Returns the message box's text, "" for another dialog, or Nothing
    ''' when no dialog opened.
    ''' </summary>
    Public Function Press(ByVal buttonName As String, Optional ByVal answer As Action(Of Form) = Nothing) As String
        Dim message As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot Form AndAlso f.Visible)
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    message = If(text Is Nothing, "", CStr(text.GetValue(dialog)))
                    If answer Is Nothing Then dialog.Close() Else answer(dialog)
                End Sub
            timer.Start()
            Find(Of Button)(buttonName).PerformClick()
        End Using
        Return message
    End Function

    ''' <summary>Adds the files through [ファイルの追加...], typing their paths into the file dialog.</summary>
    Public Sub AddFiles(ParamArray ByVal paths As String())
        Press("addFileButton",
            Sub(dialog)
                Dim fileName As ComboBox = dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                fileName.Text = String.Join(" ", paths.Select(Function(p) """" & p & """"))
                CType(dialog.AcceptButton, Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>Presses [印刷実行]; returns the lines that PrintOut wrote, and the message in message.</summary>
    Public Function Print(Optional ByRef message As String = Nothing) As String()
        Dim output As New IO.StringWriter()
        Dim standardOutput As IO.TextWriter = Console.Out
        Console.SetOut(output)
        Try
            message = Press("printButton")
        Finally
            Console.SetOut(standardOutput)
        End Try
        Return output.ToString().Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Writes a drawing file of the stand-in's plain-text format and returns its full path.</summary>
    Public Shared Function DrawingFile(ByVal name As String, ParamArray ByVal drawings As String()) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "multiprint-tests")
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.WriteAllLines(path, drawings)
        Return path
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

End Class
