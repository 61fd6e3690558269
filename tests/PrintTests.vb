Imports RootPro.RootProCAD

Public Class PrintTests

    <Fact>
    Public Sub PrintsEveryPrintableSheetOfEachFileWithTheOverrides()
        Dim opened As String = FormDriver.DrawingFile("opened.rpcd", "Paper", "Line", "Paper NoPrint", "Paper")
        Dim closed As String = FormDriver.DrawingFile("closed.rpcd", "Text", "Paper")
        Using driver As New FormDriver()
            Dim document As Document = driver.App.Documents.Open(opened)
            driver.AddFiles(opened, closed)
            driver.Find(Of ComboBox)("printerComboBox").SelectedItem = "Dot"
            driver.Find(Of ComboBox)("paperComboBox").SelectedItem = "US Legal"
            driver.Find(Of CheckBox)("monoPrintCheckBox").Checked = True
            driver.Find(Of RadioButton)("portraitRadioButton").Checked = True
            driver.Find(Of RadioButton)("manualScaleRadioButton").Checked = True
            driver.Find(Of TextBox)("scaleTextBox").Text = "150"

            ' paper=5 is PaperKind.Legal's RawKind for "US Legal", and the 150 typed as a
            ' percentage becomes the factor 1.5.
            Dim settings As String = " printer=Dot copies=1 paper=5 mono=True landscape=False scaleMode=Manual scale=1.5"
            Assert.Equal({"PrintOut " & opened & " drawing=0" & settings,
                          "PrintOut " & opened & " drawing=3" & settings,
                          "PrintOut " & closed & " drawing=1" & settings}, driver.Print())
            ' Only the document the user had open stays; closed.rpcd must be opened for printing
            ' and closed again.
            Assert.Equal({document}, driver.App.Documents)
            ' The overrides stay on the already-open document after printing.
            Assert.Equal(1.5, document.PrintSettings.Scale)
            Assert.Equal(PrintScaleMode.Manual, document.PrintSettings.ScaleMode)
            Assert.All(driver.Find(Of ListView)("fileListView").Items.Cast(Of ListViewItem)(),
                Sub(item) Assert.Equal(Color.LightGray, item.BackColor))
        End Using
    End Sub

    <Fact>
    Public Sub ChecksNoFilesABadScaleAndSkipsAMissingFile()
        Dim message As String = Nothing
        Using driver As New FormDriver()
            ' Printing with an empty list prints nothing and reports a message instead.
            Assert.Empty(driver.Print(message))
            Assert.Equal("図面ファイルを追加してください。", message)

            Dim missing As String = FormDriver.DrawingFile("missing.rpcd", "Paper")
            Dim present As String = FormDriver.DrawingFile("present.rpcd", "Paper")
            driver.AddFiles(missing, present)
            driver.Find(Of RadioButton)("manualScaleRadioButton").Checked = True
            ' A non-number and a zero scale are both rejected before anything prints.
            For Each badScale As String In {"abc", "0"}
                driver.Find(Of TextBox)("scaleTextBox").Text = badScale
                Assert.Empty(driver.Print(message))
                Assert.Equal("倍率の指定が間違っています。", message)
            Next

            driver.Find(Of RadioButton)("autoScaleRadioButton").Checked = True
            ' The file is deleted after it was listed, so it vanishes between adding and printing.
            IO.File.Delete(missing)
            ' The second word of each PrintOut line is the document's path.
            Assert.Equal({present}, driver.Print(message).Select(Function(line) line.Split(" "c)(1)))
            Assert.Null(message)
            Dim items As ListView.ListViewItemCollection = driver.Find(Of ListView)("fileListView").Items
            ' The skipped file is left uncoloured, while the printed one turns light grey.
            Assert.NotEqual(Color.LightGray, items(0).BackColor)
            Assert.Equal(Color.LightGray, items(1).BackColor)
        End Using
    End Sub

End Class
