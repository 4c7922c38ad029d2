' Computes four layout variants for every entry loaded by GetProZhiDuData and lets the user view
' each one as a drawing. btnSuanKai_Click reads the job size and options from the text boxes,
' calls comkaidu1 to comkaidu4 once per entry, stores each call's outputs in parallel arrays, and
' adds one ListBox1 row per call. Because rows and array slots are filled in the same order, a
' row's index is also its array index. ListBox1_SelectedIndexChanged reads that slot and draws it
' on Panel2, so a calculation must run before any row can be selected.
Option Strict Off
Option Explicit On 
Public Class frmKaiZhi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled once in the Load handler. Each element supplies ZhiDuName for the list text and
    ''' ZhiDuX and ZhiDuY for the calculations.
    ''' </summary>
    Private zhiduData() As MdlStruDef.LstProZhiDuData
    ''' <summary>
    ''' Parallel result arrays with four slots per zhiduData entry. Entry i, variant k (0 to 3) sits
    ''' at index 4*i+k. For example, entry 2, variant 1 is slot 9, which is also ListBox1 row 9.
    ''' </summary>
    Private mResultTempString() As String
    Private mResultKai() As Integer
    Private mResultKaiZhi() As Integer
    Private mResultzzLyl() As Double
    Private mResultXGeshu() As Integer
    Private mResultyzX() As Integer
    Private mResultyzY() As Integer
    Private mResultAFang() As Integer
    Private tag1 As String
    ''' <summary>
    ''' Holds the job size including bian at the time of the last calculation, so later edits to the
    ''' text boxes do not affect the drawing.
    ''' </summary>
    Private mResultA As Integer
    Private mResultB As Integer

    Private Sub btnNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' On a form shown with ShowDialog, setting DialogResult hides the form and returns No to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
    Private Sub frmkaizhi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        AddHandler txta.Validating, AddressOf ComOrTxt_Validating    '验证是否输入数字
        AddHandler txtb.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtbian.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtyaokou.Validating, AddressOf ComOrTxt_Validating
        AddHandler txtmaobian.Validating, AddressOf ComOrTxt_Validating

        ' Requires ComYinJi to already hold at least two items. Otherwise setting the index
        ' throws.
        ComYinJi.SelectedIndex = 1
        ' Must run before any calculation, because btnSuanKai_Click sizes every result array from
        ' this data.
        GetProZhiDuData(zhiduData)
    End Sub
    Private Sub btnSuanKai_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSuanKai.Click
        Dim a, b, bian As Integer
        Dim dckai, dtkai As Boolean
        Dim arrayBound, arrayIndex As Integer
        Dim intTemp As Integer
        Dim maobian As Integer


        ' An empty zhiduData gives -1. The ReDims below then create zero-length arrays and the
        ' loop does not run.
        arrayBound = UBound(zhiduData)

        If CheckBox3.CheckState = CheckState.Checked Then
            ' Option Strict Off converts the text implicitly. The trim value is read only while
            ' CheckBox3 is checked.
            maobian = txtmaobian.Text
        Else
            maobian = 0
        End If
        bian = CInt(txtbian.Text)
        ' The same bian is added to both sides. For example, a=100, b=70, bian=3 gives a=103 and
        ' b=73.
        a = CInt(txta.Text) + bian
        b = CInt(txtb.Text) + bian
        Dim yaokuo As Integer
        yaokuo = CInt(txtyaokou.Text)
        ' The CheckState enum is narrowed to Boolean, so Unchecked becomes False and both Checked
        ' and Indeterminate become True.
        dckai = CheckBox1.CheckState
        dtkai = CheckBox2.CheckState

        ' Allocates four slots per entry. With 3 entries, arrayBound is 2, giving 4*3-1 = 11 as
        ' the upper bound, so slots run 0 to 11.
        ReDim mResultKai(4 * (arrayBound + 1) - 1)
        ReDim mResultKaiZhi(4 * (arrayBound + 1) - 1)
        ReDim mResultzzLyl(4 * (arrayBound + 1) - 1)
        ReDim mResultXGeshu(4 * (arrayBound + 1) - 1)
        ReDim mResultTempString(4 * (arrayBound + 1) - 1)
        ReDim mResultyzX(4 * (arrayBound + 1) - 1)
        ReDim mResultyzY(4 * (arrayBound + 1) - 1)
        ReDim mResultAFang(4 * (arrayBound + 1) - 1)
        mResultA = a
        mResultB = b

        ' Clearing first keeps row numbers aligned with array slots after a recalculation.
        ListBox1.Items.Clear()


        For arrayIndex = 0 To arrayBound
            ' Variant 0 goes to slot 4*i. The row added next is built from that same slot.
            intTemp = comkaidu1(Me.ComYinJi.SelectedIndex, dckai, dtkai, _
                a, b, yaokuo, _
                zhiduData(arrayIndex).ZhiDuX, _
                zhiduData(arrayIndex).ZhiDuY, _
                maobian, _
                mResultyzX(4 * arrayIndex), _
                mResultyzY(4 * arrayIndex), _
                mResultKai(4 * arrayIndex), _
                mResultKaiZhi(4 * arrayIndex), _
                mResultXGeshu(4 * arrayIndex), _
                mResultAFang(4 * arrayIndex), _
                mResultzzLyl(4 * arrayIndex), _
                mResultTempString(4 * arrayIndex))

            ' Pads the name to 12 columns and the count with its suffix to 10 columns. The text
            ' field is padded to 12 minus twice its length, as if each character were two columns
            ' wide. For example, a 3-character text gets 6 spaces. Space rejects negative counts,
            ' so these fields must stay within those widths. The rate is shown as a percentage
            ' with four decimals and a leading digit.
            ListBox1.Items.Add(Trim(zhiduData(arrayIndex).ZhiDuName) & _
                Space(12 - Len(Trim(zhiduData(arrayIndex).ZhiDuName))) & _
                mResultKai(4 * arrayIndex) & "联" & _
                Space(10 - Len(CStr(mResultKai(4 * arrayIndex)))) & _
                mResultTempString(4 * arrayIndex) & _
                Space(12 - 2 * Len(mResultTempString(4 * arrayIndex))) & _
                FormatPercent(mResultzzLyl(4 * arrayIndex), 4, TriState.True))

            ' Variant 1 uses slot 4*i+1. It gets the same inputs as variant 0 and only the called
            ' routine differs.
            intTemp = comkaidu2(Me.ComYinJi.SelectedIndex, dckai, dtkai, _
                a, b, yaokuo, _
                zhiduData(arrayIndex).ZhiDuX, _
                zhiduData(arrayIndex).ZhiDuY, _
                maobian, _
                mResultyzX(4 * arrayIndex + 1), _
                mResultyzY(4 * arrayIndex + 1), _
                mResultKai(4 * arrayIndex + 1), _
                mResultKaiZhi(4 * arrayIndex + 1), _
                mResultXGeshu(4 * arrayIndex + 1), _
                mResultAFang(4 * arrayIndex + 1), _
                mResultzzLyl(4 * arrayIndex + 1), _
                mResultTempString(4 * arrayIndex + 1))
            ListBox1.Items.Add(Trim(zhiduData(arrayIndex).ZhiDuName) & _
                Space(12 - Len(Trim(zhiduData(arrayIndex).ZhiDuName))) & _
                mResultKai(4 * arrayIndex + 1) & "联" & _
                Space(10 - Len(CStr(mResultKai(4 * arrayIndex + 1)))) & _
                mResultTempString(4 * arrayIndex + 1) & _
                Space(12 - 2 * Len(mResultTempString(4 * arrayIndex + 1))) & _
                FormatPercent(mResultzzLyl(4 * arrayIndex + 1), 4, TriState.True))

            ' Variant 2 uses slot 4*i+2.
            intTemp = comkaidu3(Me.ComYinJi.SelectedIndex, dckai, dtkai, _
                a, b, yaokuo, _
                zhiduData(arrayIndex).ZhiDuX, _
                zhiduData(arrayIndex).ZhiDuY, _
                maobian, _
                mResultyzX(4 * arrayIndex + 2), _
                mResultyzY(4 * arrayIndex + 2), _
                mResultKai(4 * arrayIndex + 2), _
                mResultKaiZhi(4 * arrayIndex + 2), _
                mResultXGeshu(4 * arrayIndex + 2), _
                mResultAFang(4 * arrayIndex + 2), _
                mResultzzLyl(4 * arrayIndex + 2), _
                mResultTempString(4 * arrayIndex + 2))
            ListBox1.Items.Add(Trim(zhiduData(arrayIndex).ZhiDuName) & _
                Space(12 - Len(Trim(zhiduData(arrayIndex).ZhiDuName))) & _
                mResultKai(4 * arrayIndex + 2) & "联" & _
                Space(10 - Len(CStr(mResultKai(4 * arrayIndex + 2)))) & _
                mResultTempString(4 * arrayIndex + 2) & _
                Space(12 - 2 * Len(mResultTempString(4 * arrayIndex + 2))) & _
                FormatPercent(mResultzzLyl(4 * arrayIndex + 2), 4, TriState.True))

            ' Variant 3 uses slot 4*i+3, completing the four rows for this entry.
            intTemp = comkaidu4(Me.ComYinJi.SelectedIndex, dckai, dtkai, _
                a, b, yaokuo, _
                zhiduData(arrayIndex).ZhiDuX, _
                zhiduData(arrayIndex).ZhiDuY, _
                maobian, _
                mResultyzX(4 * arrayIndex + 3), _
                mResultyzY(4 * arrayIndex + 3), _
                mResultKai(4 * arrayIndex + 3), _
                mResultKaiZhi(4 * arrayIndex + 3), _
                mResultXGeshu(4 * arrayIndex + 3), _
                mResultAFang(4 * arrayIndex + 3), _
                mResultzzLyl(4 * arrayIndex + 3), _
                mResultTempString(4 * arrayIndex + 3))
            ListBox1.Items.Add(Trim(zhiduData(arrayIndex).ZhiDuName) & _
                Space(12 - Len(Trim(zhiduData(arrayIndex).ZhiDuName))) & _
                mResultKai(4 * arrayIndex + 3) & "联" & _
                Space(10 - Len(CStr(mResultKai(4 * arrayIndex + 3)))) & _
                mResultTempString(4 * arrayIndex + 3) & _
                Space(12 - 2 * Len(mResultTempString(4 * arrayIndex + 3))) & _
                FormatPercent(mResultzzLyl(4 * arrayIndex + 3), 4, TriState.True))

        Next


    End Sub

    Private Sub CheckBox3_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckBox3.CheckStateChanged
        ' Keeps the trim box usable only while its value is actually read by the calculation.
        If CheckBox3.CheckState = CheckState.Checked Then
            txtmaobian.Enabled = True
        Else
            txtmaobian.Enabled = False
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim CRBrush As System.Drawing.Graphics
        Dim pablr As Double

        ' SelectedIndex is -1 when nothing is selected, for example after ListBox1 is cleared.
        If ListBox1.SelectedIndex < 0 Then Exit Sub

        ' Drawing done through CreateGraphics is not retained, so a repaint of Panel2 erases it
        ' until the selection changes again.
        CRBrush = Panel2.CreateGraphics
        ' Erases the previous drawing by filling with the standard control colour.
        CRBrush.Clear(System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control))
        pablr = 8
        ' The scale is the larger of X/220 and Y/150. For example, X=880 and Y=450 give 4 and 3,
        ' so pablr is 4. If both are 0, pablr becomes 0.
        If (mResultyzX(ListBox1.SelectedIndex) / 220 > mResultyzY(ListBox1.SelectedIndex) / 150) Then
            pablr = mResultyzX(ListBox1.SelectedIndex) / 220
        Else
            pablr = mResultyzY(ListBox1.SelectedIndex) / 150
        End If
        ' The job size is the one used for the stored layout, with the trim, so edits made after
        ' calculating do not change the drawing.
        DrawCommRec(CRBrush, 8, 8, _
            mResultyzX(ListBox1.SelectedIndex), _
            mResultyzY(ListBox1.SelectedIndex), _
            mResultA, _
            mResultB, _
            mResultKai(ListBox1.SelectedIndex), _
            mResultXGeshu(ListBox1.SelectedIndex), _
            mResultAFang(ListBox1.SelectedIndex), _
            pablr)
        ' Releases the Graphics created above on every call.
        CRBrush.Dispose()

    End Sub
End Class
