Public Class clsTabPageManager
    Private _tabPageInfos() As TabPageInfo = Nothing
    Private _tabControl As TabControl = Nothing
    Public Sub New(ByVal crl As TabControl)
        _tabControl = crl
        ReDim _tabPageInfos(_tabControl.TabPages.Count - 1)

        For i As Integer = 0 To _tabControl.TabPages.Count - 1
            ' Pages added to the control later aren't tracked and vanish at the next rebuild.
            Me._tabPageInfos(i) = New TabPageInfo(_tabControl.TabPages.Item(i), True)
        Next
    End Sub
    Public Sub ChangeTabPageVisible(ByVal index As Integer, ByVal v As Boolean)
        If Me._tabPageInfos(index).Visible = v Then Return

        Me._tabPageInfos(index).Visible = v
        _tabControl.SuspendLayout()
        ' Rebuilding from the full snapshot keeps visible tabs in constructor order; index means
        ' the original position, not the current TabPages position.
        ' Mono's TabControl throws when the page holding the form's active control is removed, so the tab control takes it first.
        Dim fm As Form = _tabControl.FindForm()
        If fm IsNot Nothing AndAlso _tabControl.Contains(fm.ActiveControl) Then fm.ActiveControl = _tabControl
        _tabControl.TabPages.Clear()

        For i As Integer = 0 To Me._tabPageInfos.Length - 1
            If Me._tabPageInfos(i).Visible = True Then
                _tabControl.TabPages.Add(Me._tabPageInfos(i).TabPage)
            End If
        Next

        _tabControl.ResumeLayout()
    End Sub
    Public ReadOnly Property Length() As Long
        Get
            ' Counts hidden tabs too.
            Return Me._tabPageInfos.Length
        End Get
    End Property
    Private Class TabPageInfo
        Public TabPage As TabPage
        Public Visible As Boolean
        Public Sub New(ByVal page As TabPage, ByVal v As Boolean)
            TabPage = page
            Visible = v
        End Sub
    End Class
End Class
