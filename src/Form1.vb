' Batch-prints RootPro CAD drawing files from a list through the application instance passed to
' the constructor. Loading the form fills the printer list and selects the default printer, which
' rebuilds the paper list. The chosen paper is kept as a raw kind in selectedPaperRawKind, so a
' later printer change can select the same paper again if that printer offers it. The print button
' checks the settings, then opens or reuses each listed document, may overwrite its print
' settings, prints its printable sheets and marks the item as done.
Option Strict On
Option Explicit On

Imports RootPro.RootProCAD
Imports System.Drawing.Printing

<System.CLSCompliant(False)> _
Partial Public Class Form1

    Private app As RootProCADApplication = Nothing
    ''' <summary>
    ''' Holds the raw kind of the chosen paper, or -1 when none is chosen. It is not reset on a
    ''' printer change, so the choice can carry over to the next printer.
    ''' </summary>
    Private selectedPaperRawKind As Integer = -1
    ''' <summary>
    ''' Runs parallel to paperComboBox.Items, so a combo index maps to the raw kind at the same
    ''' position.
    ''' </summary>
    Private paperRawKinds As New List(Of Integer)

    ''' <summary>
    ''' The application is kept because printButton_Click looks up and opens documents through
    ''' app.Documents.
    ''' </summary>
    Public Sub New(ByVal app As RootProCADApplication)
        Me.app = app
        InitializeComponent()
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new PrintDocument starts with the system default printer, so its name marks which
        ' entry to preselect.
        Dim pcs As PrinterSettings.StringCollection = PrinterSettings.InstalledPrinters
        Dim pd As PrintDocument = New PrintDocument
        Dim defaultPrinterName As String = pd.PrinterSettings.PrinterName

        For Each str As String In pcs
            Dim addedIndex As Integer = printerComboBox.Items.Add(str)
            ' Setting SelectedIndex raises printerComboBox_SelectedIndexChanged, which fills the
            ' paper list for that printer.
            If str = defaultPrinterName Then printerComboBox.SelectedIndex = addedIndex
        Next

        ' With no printers, printing is blocked by disabling the print button.
        If pcs.Count = 0 Then
            MessageBox.Show("プリンタがインストールされていません。")
            printButton.Enabled = False
        Else

        End If
    End Sub


    Private Sub addFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addFileButton.Click
        Dim od As New OpenFileDialog()
        od.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        od.Filter = "RootPro CAD 図面ファイル (*.rpcd;*.rpct;*.djc;*.dj2;*.djt)|*.rpcd;*.rpct;*.djc;*.dj2;*.djt"
        od.FilterIndex = 1
        od.RestoreDirectory = True
        od.Multiselect = True
        od.Title = "印刷する図面ファイルを追加"

        If od.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fileNames As String() = od.FileNames
            For Each fileName As String In fileNames
                Dim lvi As ListViewItem = fileListView.Items.Add(System.IO.Path.GetFileName(fileName))
                lvi.SubItems.Add(System.IO.Path.GetDirectoryName(fileName))
                ' The item's Name holds the full path, which printing uses to open the file and to
                ' match documents that are already open.
                lvi.Name = fileName
            Next
        End If
    End Sub

    Private Sub removeFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeFileButton.Click
        If fileListView.SelectedItems.Count = 0 Then
            MessageBox.Show("[ファイル一覧] で削除する図面ファイルを選択してください。")
        Else
            For Each lvi As ListViewItem In fileListView.SelectedItems
                lvi.Remove()
            Next
        End If
    End Sub


    Private Sub closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the document's own print settings are used, the manual settings are ignored, so their
    ''' controls are disabled.
    ''' </summary>
    Private Sub useDocSettingCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles useDocSettingCheckBox.CheckedChanged
        Dim isDocSetting As Boolean = useDocSettingCheckBox.Checked
        monoPrintCheckBox.Enabled = Not isDocSetting
        paperComboBox.Enabled = Not isDocSetting
        portraitRadioButton.Enabled = Not isDocSetting
        landscapeRadioButton.Enabled = Not isDocSetting
        autoScaleRadioButton.Enabled = Not isDocSetting
        manualScaleRadioButton.Enabled = Not isDocSetting
        scaleTextBox.Enabled = Not isDocSetting
    End Sub

    Private Sub printerComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printerComboBox.SelectedIndexChanged
        ' Both lists are cleared together so their indexes stay aligned.
        paperComboBox.Items.Clear()
        paperRawKinds.Clear()

        Dim printerName As String = CType(printerComboBox.SelectedItem, String)
        Dim pd As New PrintDocument()
        pd.PrinterSettings.PrinterName = printerName
        Dim papers As Printing.PrinterSettings.PaperSizeCollection = pd.PrinterSettings.PaperSizes
        For Each ps As PaperSize In papers
            paperComboBox.Items.Add(ps.PaperName)
            paperRawKinds.Add(ps.RawKind)
        Next

        Dim isContinue As Boolean = False
        ' The previous paper is kept if this printer offers it. For example, if A4 was chosen and
        ' the new printer lists A4, it stays selected; otherwise the printer's default paper is
        ' used. If neither is listed, nothing is selected.
        For I As Integer = 0 To paperRawKinds.Count - 1
            If paperRawKinds(I) = selectedPaperRawKind Then
                paperComboBox.SelectedIndex = I
                isContinue = True
                Exit For
            End If
        Next

        If Not isContinue Then
            Dim defaultRawKind As Integer = pd.DefaultPageSettings.PaperSize.RawKind
            For I As Integer = 0 To paperRawKinds.Count - 1
                If paperRawKinds(I) = defaultRawKind Then
                    paperComboBox.SelectedIndex = I
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub paperComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles paperComboBox.SelectedIndexChanged
        Dim selectedIndex As Integer = paperComboBox.SelectedIndex
        ' A negative index means no selection, so -1 is stored to make printing ask for a paper.
        If selectedIndex >= 0 Then
            selectedPaperRawKind = paperRawKinds(selectedIndex)
        Else
            selectedPaperRawKind = -1
        End If
    End Sub

    Private Sub printButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printButton.Click
        If fileListView.Items.Count = 0 Then
            MessageBox.Show("図面ファイルを追加してください。")
            Exit Sub
        End If

        fileListView.Focus()
        ' [ファイル一覧] のすべてのアイテムの背景色をクリア
        For Each lvi As ListViewItem In fileListView.Items
            ' Clears the grey "done" marks left by an earlier run. Update repaints at once because
            ' the print loop runs on the UI thread.
            lvi.BackColor = fileListView.BackColor
        Next
        fileListView.Update()

        If printerComboBox.SelectedIndex < 0 Then
            MessageBox.Show("プリンタが選択されていません。")
            Exit Sub
        End If

        ' 印刷設定
        Dim printerName As String = CType(printerComboBox.SelectedItem, String)
        Dim isUseDocSetting As Boolean = useDocSettingCheckBox.Checked
        Dim isMono As Boolean = monoPrintCheckBox.Checked
        Dim isLandscape As Boolean = landscapeRadioButton.Checked
        Dim isAutoScale As Boolean = autoScaleRadioButton.Checked
        Dim scale As Double = 100
        If Not isAutoScale Then
            If Not Double.TryParse(scaleTextBox.Text, scale) OrElse scale <= 0 Then
                MessageBox.Show("倍率の指定が間違っています。")
                Exit Sub
            End If
        End If
        ' A paper is required only when these settings override the document's own.
        If Not isUseDocSetting AndAlso selectedPaperRawKind < 0 Then
            MessageBox.Show("用紙が選択されていません。")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' [ファイル一覧] のすべてのアイテムを順に印刷
        For Each lvi As ListViewItem In fileListView.Items
            ' このアイテムを選択
            fileListView.SelectedItems.Clear()
            ' Selecting the item and repainting shows which file is being printed.
            lvi.Selected = True
            lvi.Focused = True
            fileListView.Update()

            Dim name As String = lvi.Name
            Dim document As Document = Nothing
            Dim isAlreadyOpened As Boolean = False
            ' すでに開いている図面の場合は、その図面のオブジェクトを取得
            Dim docs As DocumentCollection = app.Documents
            For I As Integer = 0 To docs.Count - 1
                ' File paths are compared without regard to case.
                If String.Compare(name, docs(I).FullName, True) = 0 Then
                    document = docs(I)
                    isAlreadyOpened = True
                    Exit For
                End If
            Next

            ' まだ開いていない図面の場合は、図面を開く
            If Not isAlreadyOpened Then
                ' Open may return Nothing; in that case the file is skipped and its item is not
                ' greyed.
                document = docs.Open(name)
            End If

            ' 図面を開けなかった場合は次のアイテムへ
            If document Is Nothing Then Continue For

            ' 図面の印刷設定を使用しない場合は印刷設定を設定する
            If Not isUseDocSetting Then
                document.PrintSettings.PaperSizeKind = selectedPaperRawKind
                document.PrintSettings.PrintBlackAndWhite = isMono
                document.PrintSettings.Landscape = isLandscape
                document.PrintSettings.ScaleMode = CType( _
                IIf(isAutoScale, PrintScaleMode.Auto, PrintScaleMode.Manual), _
                    PrintScaleMode)
                document.PrintSettings.Scale = scale * 0.01
            End If

            ' 図面に含まれる図枠を1枚ずつ印刷する
            For I As Integer = 0 To document.Drawings.Count - 1
                Dim dwg As Drawing = document.Drawings(I)
                ' 図枠でなければ次へ
                If Not TypeOf dwg Is Paper Then Continue For
                ' 印刷可能でなければ次へ
                If Not dwg.Printable Then Continue For

                ' 図枠をアクティブにしてから印刷実行
                document.CurrentDrawing = dwg
                ' Each sheet must be made current first, because PrintOut prints the current
                ' drawing.
                document.PrintOut(printerName, 1)
            Next

            If Not isAlreadyOpened Then
                ' Only documents opened by this loop are closed, so documents the user already had
                ' open stay open.
                document.Close()
            End If

            ' このアイテムの処理が終わった印としてアイテムの背景色をグレーにする
            lvi.BackColor = Color.LightGray
        Next

        ' Clears the per-item selection left by the loop once every file has been processed.
        fileListView.SelectedItems.Clear()
    End Sub

End Class
