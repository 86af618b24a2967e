' Lists the MindManager task panes in a two-column grid of caption and visibility checkbox, so the
' user can show or hide them. The constructor fills one row per pane from
' Connect.OMapMm.TaskPanes. The close button walks the rows and matches each one back to panes by
' caption text. It then sets TabVisible and stores 1 or 0 under that caption in
' MMapSettings.oKeyTaskPanes.
Imports Mindjet.MindManager
Imports Mindjet.MindManager.Interop
Imports System.Windows.Forms

Public Class frmTaskPaneChooser

    Dim _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)

    Dim dgv As DataGridView

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        dgv = Me.DataGridView1
        Dim column1 As New DataGridViewCheckBoxColumn
        column1.FlatStyle = FlatStyle.Standard
        dgv.ColumnCount = 1
        dgv.ColumnHeadersVisible = True
        ' ColumnCount = 1 creates the text column at index 0, so inserting at index 1 puts the
        ' checkbox column after it.
        dgv.Columns.Insert(1, column1)
        dgv.Columns(0).Name = "Taskpane"
        dgv.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgv.Columns(1).Name = "Visible"
        dgv.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

        dgv.RowHeadersVisible = False
        dgv.ColumnHeadersVisible = True

        Dim row As Integer = Connect.OMapMm.TaskPanes.Count
        dgv.RowCount = (row)
        Dim i As Integer = 0
        Try
            ' One pass of the For Each fills rows 0 to row-1 and leaves i equal to row, which ends
            ' the While.
            While Not i = row
                For Each tp As TaskPane In Connect.OMapMm.TaskPanes
                    dgv(0, i).Value = tp.TabCaption.ToString
                    If tp.GetTabVisible = True Then
                        dgv(1, i).Value = True
                    Else
                        dgv(1, i).Value = False
                    End If
                    i = i + 1
                Next
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

	Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

		Try
			For Each r As DataGridViewRow In dgv.Rows
				Dim row As Integer = r.Index
				' The cell is compared as text, so only "True" shows the pane; any other value
				' hides it.
				If dgv(1, row).Value.ToString = "True" Then
					For Each tp As TaskPane In Connect.OMapMm.TaskPanes
						If tp.TabCaption.ToString = dgv(0, row).Value.ToString Then
							tp.TabVisible = True
							MMapSettings.oKeyTaskPanes.SetValue(tp.TabCaption, 1, Microsoft.Win32.RegistryValueKind.DWord)
						End If
					Next
				Else
					For Each tp As TaskPane In Connect.OMapMm.TaskPanes
						If tp.TabCaption.ToString = dgv(0, row).Value.ToString Then
							tp.TabVisible = False
							MMapSettings.oKeyTaskPanes.SetValue(tp.TabCaption, 0, Microsoft.Win32.RegistryValueKind.DWord)
						End If
					Next
				End If
			Next
			Me.DialogResult = DialogResult.OK
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub

End Class
