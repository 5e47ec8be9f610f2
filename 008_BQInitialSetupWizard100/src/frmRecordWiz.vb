Option Strict Off
Option Explicit On

''' <summary>
''' The form of every record wizard: one box per column of the wizard (named as the column), a
''' drop-down where the column is chosen from another table's IDs; Finish adds the record.
''' </summary>
Friend Class frmRecordWiz
    Inherits System.Windows.Forms.Form

    Private ReadOnly m_Wiz As clsRecordWiz
    ''' <summary>
    ''' The boxes are kept in column order, so ctlValues(i).Text is the value for Columns(i), and
    ''' index 0 is the ID box.
    ''' </summary>
    Private ReadOnly ctlValues As New List(Of Control)

    Public Sub New(ByVal pWiz As clsRecordWiz)
        ' m_Wiz is set before InitializeComponent, which reads it to build one box per column.
        m_Wiz = pWiz
        InitializeComponent()
    End Sub

    Private Sub cmdFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFinish.Click
        ' gf_AddRecord returns "" once the record is added, and otherwise returns the reason it
        ' was refused.
        Dim sMessage As String = m_Wiz.gf_AddRecord(ctlValues.Select(Function(c) c.Text).ToArray())
        If sMessage <> "" Then
            MessageBox.Show(sMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Focus returns to the ID box, since both refusals concern the ID.
            ctlValues(0).Focus()
            Exit Sub
        End If
        ' The OK result tells a caller that used ShowDialog that the record was added.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

#Region " Windows Form Designer generated code "

    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Dim iTop As Integer = 50
        Me.lblHeading = New System.Windows.Forms.Label
        Me.cmdFinish = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblHeading.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHeading.Location = New System.Drawing.Point(12, 12)
        Me.lblHeading.Size = New System.Drawing.Size(360, 24)
        Me.lblHeading.Text = "New " & m_Wiz.RecordName
        Me.Controls.Add(Me.lblHeading)
        For i As Integer = 0 To m_Wiz.Columns.Length - 1
            Dim ctlValue As Control
            If m_Wiz.Lookups(i) Is Nothing Then
                ctlValue = New System.Windows.Forms.TextBox
            Else
                ctlValue = New System.Windows.Forms.ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                CType(ctlValue, ComboBox).Items.AddRange(m_Wiz.gf_GetList(m_Wiz.Lookups(i)))
            End If
            ctlValue.Name = m_Wiz.Columns(i)
            ctlValue.Location = New System.Drawing.Point(130, iTop)
            ctlValue.Size = New System.Drawing.Size(240, 21)
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = m_Wiz.Captions(i) & ":", .Location = New System.Drawing.Point(12, iTop + 3), .Size = New System.Drawing.Size(115, 20)})
            Me.Controls.Add(ctlValue)
            ctlValues.Add(ctlValue)
            iTop += 30
        Next
        Me.cmdFinish.Location = New System.Drawing.Point(214, iTop + 10)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 25)
        Me.cmdFinish.Text = "&Finish"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(295, iTop + 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cmdCancel)
        Me.AcceptButton = Me.cmdFinish
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(384, iTop + 48)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecordWiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = m_Wiz.RecordName & " Wizard"
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
