' Handles trvGroup tree events on the node held in tndTemp, not the event's node: expanding or
' collapsing swaps its icon, and clicking shows its text and tag.
Option Strict Off
Option Explicit On
Partial Public Class frmEntryPatient
	Inherits System.Windows.Forms.Form
	
	Private Sub trvGroup_AfterCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterCollapse
		If tndTemp Is Nothing Then Exit Sub
		
		' Icon index 0 marks a collapsed node; AfterExpand sets 1.
		tndTemp.ImageIndex = 0
		tndTemp.SelectedImageIndex = 0
	End Sub
	
	Private Sub trvGroup_AfterExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterExpand
		If tndTemp Is Nothing Then Exit Sub
		
		tndTemp.ImageIndex = 1
		tndTemp.SelectedImageIndex = 1
	End Sub
	
	Private Sub trvGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles trvGroup.Click
		
		If tndTemp Is Nothing Then Exit Sub
		
		Dim f() As String
		lblFolderName.Text = tndTemp.Text
		'nháy vào nút thư mục
		f = Split(CStr(tndTemp.Tag), ":")
		' A Tag of "G:Docs" splits into "G" and "Docs", so the label shows "Docs"; a Tag without a
		' colon yields no f(1).
		lblFolder.Text = f(1)
		
	End Sub
	
	
	
	
	Private Sub trvGroup_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvGroup.AfterSelect
		If bFirst = False Then
			
			' The first selection seen while bFirst is False only sets the flag.
			bFirst = True
			Exit Sub
		End If
		
	End Sub
	
End Class
