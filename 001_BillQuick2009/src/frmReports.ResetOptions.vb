' Resets the report form's discrete-item filters. Each filter slot pairs a combo order code with a
' caption box, a discrete option, a From/To combo pair and a table cached in ds_Filters. Code "3"
' maps to txtDiscrete1, cmbFrom3/cmbTo3 and _SelectItem1, and so on up to code "6", which maps to
' txtDiscrete4 and _SelectItem4. fp_ResetComboandButtonOptions resets captions, combo enabling and
' tables. fp_ResetDataTable only drops one slot's table, and the range option handlers call it so
' that a slot's cached selection is discarded whenever its range option changes.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes a code from "3" to "6" for one slot, or "ALL" for every slot; any other code changes
    ''' nothing. Exceptions are caught and dropped, so a reset that fails partway leaves the form
    ''' partly reset with no notice.
    ''' </summary>
    Private Sub fp_ResetComboandButtonOptions(ByVal pComboOrder As String)

        Try
            Select Case pComboOrder
                Case "3"
                    txtDiscrete1.Text = "Select Items"
                    ' The From/To combos are disabled only when the discrete option is selected;
                    ' if the range option is selected they keep their current state.
                    If optDiscrete1.Checked = True Then
                        cmbFrom3.Enabled = False
                        cmbTo3.Enabled = False
                    End If

                    ' Tables.Item returns Nothing for a missing name, while Remove would throw for
                    ' one, so the table is checked first. ds_Filters itself may be Nothing after
                    ' an ALL reset.
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem1") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem1")
                        End If
                    End If

                Case "4"
                    txtDiscrete2.Text = "Select Items"
                    If optDiscrete2.Checked = True Then
                        cmbFrom4.Enabled = False
                        cmbTo4.Enabled = False
                    End If
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem2") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem2")
                        End If
                    End If
                Case "5"
                    txtDiscrete3.Text = "Select Items"
                    If optDiscrete3.Checked = True Then
                        cmbFrom5.Enabled = False
                        cmbTo5.Enabled = False
                    End If
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem3") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem3")
                        End If
                    End If
                Case "6"
                    txtDiscrete4.Text = "Select Items"
                    If optDiscrete4.Checked = True Then
                        cmbFrom6.Enabled = False
                        cmbTo6.Enabled = False
                    End If
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem4") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem4")
                        End If
                    End If
                Case "ALL"
                    txtDiscrete1.Text = "Select Items"
                    txtDiscrete2.Text = "Select Items"
                    txtDiscrete3.Text = "Select Items"
                    txtDiscrete4.Text = "Select Items"

                    ' Checking these may raise the optRange CheckedChanged handlers below. Those
                    ' handlers remove slot tables while ds_Filters is still set, which is before
                    ' it is released at the end of this case.
                    optRange1.Checked = True
                    optRange2.Checked = True
                    optRange3.Checked = True
                    optRange4.Checked = True

                    cmbFrom3.Enabled = False
                    cmbTo3.Enabled = False
                    cmbFrom4.Enabled = False
                    cmbTo4.Enabled = False
                    cmbFrom5.Enabled = False
                    cmbTo5.Enabled = False
                    cmbFrom6.Enabled = False
                    cmbTo6.Enabled = False

                    ' Clears all six check boxes, including chk1 and chk2, which no single-slot
                    ' code touches.
                    chk1.Checked = False
                    chk2.Checked = False
                    chk3.Checked = False
                    chk4.Checked = False
                    chk5.Checked = False
                    chk6.Checked = False


                    ' Releases the whole dataset instead of removing tables one by one, so later
                    ' removals find Nothing and skip.
                    ds_Filters = Nothing
            End Select
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so the slot's cached selection and its
    ''' caption are reset either way. Code "4" maps to _SelectItem2 and txtDiscrete2.
    ''' </summary>
    Private Sub optRange2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRange2.CheckedChanged

        fp_ResetDataTable("4")
        txtDiscrete2.Text = "Select Items"

    End Sub

    ''' <summary>
    ''' Uses the same code-to-table mapping as the method above but touches no controls; unknown
    ''' codes do nothing.
    ''' </summary>
    Private Sub fp_ResetDataTable(ByVal pComboOrder As String)

        Try
            Select Case pComboOrder
                Case "3"
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem1") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem1")
                        End If
                    End If
                Case "4"
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem2") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem2")
                        End If
                    End If
                Case "5"
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem3") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem3")
                        End If
                    End If
                Case "6"
                    If ds_Filters IsNot Nothing Then
                        If ds_Filters.Tables.Item("_SelectItem4") IsNot Nothing Then
                            ds_Filters.Tables.Remove("_SelectItem4")
                        End If
                    End If
            End Select
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Code "5" removes _SelectItem3, which belongs to txtDiscrete3's slot.
    ''' </summary>
    Private Sub optRange3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRange3.CheckedChanged

        fp_ResetDataTable("5")
        txtDiscrete3.Text = "Select Items"

    End Sub

    ''' <summary>
    ''' Code "6" removes _SelectItem4, which belongs to txtDiscrete4's slot.
    ''' </summary>
    Private Sub optRange4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRange4.CheckedChanged

        fp_ResetDataTable("6")
        txtDiscrete4.Text = "Select Items"

    End Sub

End Class
