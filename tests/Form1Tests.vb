Imports System.Drawing.Printing
Imports RCAddInMultiPrintVB
Imports RootPro.RootProCAD

Public Class Form1Tests

    <Fact>
    Public Sub AddInOpensForm1AsADialog()
        Dim shownModal As Boolean = False
        ' Run blocks inside ShowDialog, so the form can only be inspected from a Windows Forms
        ' timer, whose Tick runs on the UI thread within the dialog's own message loop.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim shown As Form1 = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                    ' The first ticks may come before the dialog has opened, so they just wait.
                    If shown Is Nothing Then Return
                    timer.Stop()
                    ' Modal is read before Close, because closing is what ends ShowDialog and lets
                    ' Run return.
                    shownModal = shown.Modal
                    shown.Close()
                End Sub
            timer.Start()
            Call New AddIn().Run(New RootProCADApplication())
        End Using
        Assert.True(shownModal)
    End Sub

    <Fact>
    Public Sub LoadListsPrintersAndSelectsTheDefaultWithItsPaper()
        Using driver As New FormDriver()
            Dim printers As ComboBox = driver.Find(Of ComboBox)("printerComboBox")
            ' The printer list must hold every installed printer in the order the system reports
            ' them.
            Assert.Equal(PrinterSettings.InstalledPrinters.Cast(Of String)(), printers.Items.Cast(Of String)())
            ' The default printer is read from a fresh PrinterSettings, which starts on the system
            ' default.
            Assert.Equal(New PrinterSettings().PrinterName, printers.SelectedItem)
            Assert.NotEqual(-1, driver.Find(Of ComboBox)("paperComboBox").SelectedIndex)
            Assert.True(driver.Find(Of Button)("printButton").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AddedFilesShowNameAndFolderAndKeepTheFullPath()
        ' Two different extensions are used, so both kinds of drawing file must be accepted.
        Dim one As String = FormDriver.DrawingFile("one.rpcd", "Paper")
        Dim two As String = FormDriver.DrawingFile("two.djc", "Paper")
        Using driver As New FormDriver()
            driver.AddFiles(one, two)
            Dim items As ListView.ListViewItemCollection = driver.Find(Of ListView)("fileListView").Items
            Assert.Equal({"one.rpcd", "two.djc"}, items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            ' The second column shows the folder, while the item's Name keeps the full path that
            ' printing later opens.
            Assert.Equal(IO.Path.GetDirectoryName(one), items(0).SubItems(1).Text)
            Assert.Equal({one, two}, items.Cast(Of ListViewItem)().Select(Function(i) i.Name))
        End Using
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedFilesAndAsksForASelectionWhenNone()
        Using driver As New FormDriver()
            driver.AddFiles(FormDriver.DrawingFile("one.rpcd", "Paper"), FormDriver.DrawingFile("two.rpcd", "Paper"))
            Dim files As ListView = driver.Find(Of ListView)("fileListView")
            ' With nothing selected, pressing the button opens a message box, whose text Press
            ' returns, and the list keeps both items.
            Assert.Equal("[ファイル一覧] で削除する図面ファイルを選択してください。", driver.Press("removeFileButton"))
            Assert.Equal(2, files.Items.Count)
            files.Items(0).Selected = True
            ' Nothing means no dialog opened, so the selected item was removed without a prompt.
            Assert.Null(driver.Press("removeFileButton"))
            Assert.Equal({"two.rpcd"}, files.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAPrinterRefillsPapersAndKeepsTheChosenRawKind()
        Using driver As New FormDriver()
            Dim paper As ComboBox = driver.Find(Of ComboBox)("paperComboBox")
            ' The paper is chosen before the printer changes, so the test shows that refilling the
            ' paper list brings back the same paper by name.
            paper.SelectedItem = "US Legal"
            driver.Find(Of ComboBox)("printerComboBox").SelectedItem = "Dot"
            Dim dot As New PrinterSettings With {.PrinterName = "Dot"}
            Assert.Equal(dot.PaperSizes.Cast(Of PaperSize)().Select(Function(p) p.PaperName), paper.Items.Cast(Of String)())
            Assert.Equal("US Legal", paper.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub UsingTheDrawingsSettingsGreysOutTheOverridesAndKeepsTheDocumentsSettings()
        Dim path As String = FormDriver.DrawingFile("own.rpcd", "Paper")
        Using driver As New FormDriver()
            ' The file is opened in the application before the form prints it, and its own scale
            ' of 2 is what the expected line must show.
            Dim document As Document = driver.App.Documents.Open(path)
            document.PrintSettings.Scale = 2
            Dim overrideNames As String() = {"monoPrintCheckBox", "paperComboBox", "portraitRadioButton", "landscapeRadioButton",
                "autoScaleRadioButton", "manualScaleRadioButton", "scaleTextBox"}
            Dim useDocSetting As CheckBox = driver.Find(Of CheckBox)("useDocSettingCheckBox")
            useDocSetting.Checked = True
            Assert.All(overrideNames, Sub(name) Assert.False(driver.Find(Of Control)(name).Enabled))
            useDocSetting.Checked = False
            Assert.All(overrideNames, Sub(name) Assert.True(driver.Find(Of Control)(name).Enabled))

            ' Monochrome is switched on while the overrides are greyed out, so the expected line,
            ' with mono=False, paper=0 and scale=2, proves the document's own settings were used.
            driver.Find(Of CheckBox)("monoPrintCheckBox").Checked = True
            useDocSetting.Checked = True
            driver.AddFiles(path)
            Assert.Equal({"PrintOut " & path & " drawing=0 printer=Laser copies=1 paper=0 mono=False landscape=False scaleMode=Auto scale=2"},
                driver.Print())
        End Using
    End Sub

    <Fact>
    Public Sub CloseClosesTheDialog()
        Using driver As New FormDriver()
            ' Close must dispose the form, not just hide it.
            driver.Press("closeButton")
            Assert.True(driver.Form.IsDisposed)
        End Using
    End Sub

End Class
