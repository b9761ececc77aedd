' Collects one value per field in a set of text boxes and, when the accept button is clicked,
' writes them to up to three outputs: a note pasted into the recording session, a tab-separated
' Data_ text file next to the form file, and a row of a "Data" sheet in an Excel workbook.
' Checking the Excel box opens or reuses the workbook and writes a header row of labels, and each
' accept then appends a row below the used range. ExcelOn, oExcel, oBook and oSheet are shared by
' the checkbox, accept and closing handlers, and the closing handler saves and closes the
' workbook. Saved tells the closing handler whether to ask for confirmation.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Office.Interop

Public Class FormInput
    ''' <summary>
    ''' Set only by the lab-book and text-file outputs, not by Excel writes; reset on Load, and
    ''' OnClose asks before closing while it is False.
    ''' </summary>
    Public Saved As Boolean
    Private Sub AButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AButton.Click
        ' All three strings are built in one pass. Spaces become underscores in the header and
        ' value strings so each tab-separated column is one token, e.g. "Sample name" is written
        ' as "Sample_name".
        Dim DataList As String = "", ImageCaption As String = System.Environment.NewLine, SummaryData As String = ""
        Dim NLine, j, i As Integer
        Dim tmp, Txt As String, Path As String
        ' Load the Summary
        For j = 1 To NBFields
            SummaryData &= Replace(Labels(j).Text, " ", "_") & vbTab
            DataList &= Replace(TextArea(j).Text, " ", "_") & vbTab
            ImageCaption &= Labels(j).Text & " " & TextArea(j).Text & System.Environment.NewLine
        Next j
        ' Recording the session(s)
        If RecInLabBook.Checked = True Then
            ' The caption goes through the clipboard, replacing its contents, and is pasted into
            ' the session note as plain text.
            Clipboard.SetDataObject(ImageCaption & System.Environment.NewLine)
            Dim ImgCap As DataFormats.Format = DataFormats.GetFormat(DataFormats.Text)
            RecordingSession.SessionNote.Paste(ImgCap)
            Saved = True
        End If
        ' Save in the Data file
        If SaveToFile.Checked = True And Form_FileName <> "" Then
            Txt = Form_FileName
            NLine = InStrRev(Replace(Txt, "/", "\"), "\") ' "/" is the separator of a path chosen in a dialog under Mono
            Path = Microsoft.VisualBasic.Left(Txt, NLine)
            ' For "C:\runs\form.txt", NLine is 8, Path is "C:\runs\" and tmp is
            ' "C:\runs\Data_form.txt". With no separator, NLine is 0 and tmp is "Data_" plus the
            ' whole name.
            tmp = Path & "Data_" & Txt.Substring(NLine)
            ' The timestamp fills the first column under the "Date-Time" header. Its text follows
            ' the current culture's format for Now.
            DataList = Replace(Now, " ", "_") & vbTab & DataList
            If File.Exists(tmp) Then
                Dim Datafile As StreamWriter = New StreamWriter(tmp, True)
                Datafile.WriteLine(DataList)
                Datafile.Close()
            Else
                ' The header row is written only when the file is created. Later saves just append
                ' data rows.
                Dim Datafile As StreamWriter = New StreamWriter(tmp)
                Datafile.WriteLine("Date-Time" & vbTab & SummaryData)
                Datafile.WriteLine(DataList)
                Datafile.Close()
            End If
            Saved = True
        End If
        'Saves data in a excel file
        If ExcelSave.Checked And ExcelOn Then
            'Write the data into the spreadsheet
            Dim RangeUsed As Excel.Range
            Try
                oSheet.Activate()
                RangeUsed = oSheet.UsedRange.Rows
                ' UsedRange may start below row 1. If rows 3 to 7 are used, Row is 3 and Count is
                ' 5, so NLine is 7 and the new row goes to row 8, with the time in column 1 and
                ' the fields in columns 2 onward.
                NLine = RangeUsed.Count + RangeUsed.Row - 1
                For j = 1 To NBFields
                    oSheet.Cells(NLine + 1, j + 1) = TextArea(j).Text
                Next j
                oSheet.Cells(NLine + 1, 1) = Now
            Catch ex As Exception
                MsgBox("Error: " & ex.Message)
            End Try
        End If
        ' This runs after the outputs, so when no box is checked nothing has been written. Closing
        ' here still triggers OnClose, which asks again if Saved is False.
        If SaveToFile.Checked = False And RecInLabBook.Checked = False And ExcelSave.Checked = False Then
            Dim DFile As New DialogResult
            DFile = MessageBox.Show("No Output Checked: Do you want to cancel the data entry on this form?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If DFile = Windows.Forms.DialogResult.Yes Then
                Me.Close()
                Exit Sub ' the fields are kept if the close is cancelled
            Else
                Exit Sub
            End If
        End If
        ' Reset the form
        For i = 1 To NBFields
            TextArea(i).Text = ""
        Next i
    End Sub

    Private Sub CButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CButton.Click
        Dim DFile As New DialogResult
        DFile = MessageBox.Show("Do you want to cancel the data entry on this form?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If DFile = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub OnClose(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.FormClosing
        If Saved = False Then
            If MessageBox.Show("Are you sure to Cancel and exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If

        ' These choices are restored by FormInput_Load the next time the form opens. The Excel
        ' choice is not kept, and the workbook stays open while the close is cancelled.
        out_labbook = RecInLabBook.Checked
        ' Kept for FormInput_Load to restore.
        out_datafile = SaveToFile.Checked
        ' Only the workbook is saved and closed. The Excel application is not quit; its reference
        ' is just dropped.
        If ExcelOn And Not e.Cancel Then
            oBook.Save()
            oBook.Close()
            oExcel = Nothing
            oBook = Nothing
            oSheet = Nothing
            ExcelOn = False
        End If

    End Sub

    Private Sub FormInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        Saved = False
        RecInLabBook.Checked = out_labbook
        SaveToFile.Checked = out_datafile
    End Sub

    Private Sub ExcelSave_CheckedChanged(sender As Object, e As EventArgs) Handles ExcelSave.CheckedChanged
        Dim j, NLine As Integer
        Try
            ' Unchecking saves but leaves ExcelOn True, so checking again skips the setup and only
            ' saves.
            If ExcelSave.Checked = False And ExcelOn = True Then
                oBook.Save()
            End If
            If ExcelSave.Checked And ExcelOn = False Then
                ExcelSave.Text = "Please wait..."
                ' Attaches to a running Excel if there is one, otherwise starts a new instance.
                If Process.GetProcessesByName("Excel").GetLength(0) > 0 Then
                    ExcelSave.Text = "Connecting to Excel..."
                    oExcel = GetObject(, "Excel.Application")
                Else
                    ExcelSave.Text = "Starting Excel, Wait..."
                    oExcel = CreateObject("Excel.Application")
                End If
                oExcel.Visible = True
                oExcel.UserControl = True
                ' Open the output file
                ExcelOn = True
                ' For "C:\runs\form.txt", Xtmp is "C:\runs\form.xlsx" and fileName is "form.xlsx",
                ' which is matched against the names of the open workbooks.
                Dim Xtmp As String = Form_FileName.Replace(".txt", ".xlsx")
                Dim fileName As String = Xtmp.Substring(Xtmp.LastIndexOf("\") + 1)
                Dim oldWb As Excel.Workbook
                Dim foundBook As Boolean
                foundBook = False
                For Each oldWb In oExcel.Workbooks
                    If oldWb.Name = fileName Then
                        foundBook = True
                        oldWb.Activate()
                        oBook = oldWb
                        Exit For
                    End If
                Next
                If foundBook = False Then
                    If fso.FileExists(Xtmp) Then
                        oBook = oExcel.Workbooks.Open(Xtmp)
                    Else
                        ' Create a new spreadsheet
                        ExcelSave.Text = "Creating New Spreadsheet ..."
                        oBook = oExcel.Workbooks.Add
                        oSheet = oBook.Worksheets.Add
                        oSheet.Name = "Data"
                        oBook.SaveAs(Xtmp)
                    End If
                End If
                ' An opened or already-open workbook must contain a "Data" sheet, otherwise this
                ' throws and the catch drops the connection.
                oSheet = oBook.Worksheets("Data")
                oSheet.Activate()

                Dim RangeUsed As Excel.Range
                RangeUsed = oSheet.UsedRange.Rows
                NLine = RangeUsed.Count + RangeUsed.Row - 1
                For j = 1 To NBFields
                    ' A header row of labels, minus their first four characters, is appended on
                    ' every new connection. A label shorter than four characters throws.
                    oSheet.Cells(NLine + 1, j + 1) = Replace(Labels(j).Text.Substring(4), " ", "_")
                Next j
                ExcelSave.Text = "Save to Excel SpreadSheet"
            End If
            If ExcelOn Then oBook.Save()
        Catch ex As Exception
            ' The connection is dropped before the box is unchecked, so the handler that this
            ' raises saves nothing.
            ExcelOn = False
            ExcelSave.Checked = False
            MsgBox("Error while creating of updating the excel sheet:" & System.Environment.NewLine & ex.Message)
            oExcel = Nothing
            oBook = Nothing
            oSheet = Nothing
        End Try
    End Sub
End Class
