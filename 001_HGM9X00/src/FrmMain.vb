''' <summary>
''' The main window: the pages in a tree on the left, the page on show in Panel1, its title in
''' Label1 (pages such as Frm_EXPSensorAIN8 copy it).
''' </summary>
Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
    End Sub

    ''' <summary>
    ''' Names the window and the tree's pages in the settings' language. A page is added with one
    ''' AddPage line here and one Case in TreeView1_AfterSelect that opens it.
    ''' </summary>
    Private Sub Linguister()
        TreeView1.Nodes.Clear()
        If InitValue(1) = "0" Then
            Me.Text = "HGM9X00 配置监控软件"
        ElseIf InitValue(1) = "2" Then
            Me.Text = "HGM9X00 配置監控軟件"
        Else
            Me.Text = "HGM9X00 Configuration and Monitoring"
        End If
        ' One AddPage a page, e.g. AddPage("Frm_X", "简体", "繁體", "English")
    End Sub

    ''' <summary>Adds the node name to the tree, with the text of the settings' language.</summary>
    Private Sub AddPage(ByVal name As String, ByVal textC As String, ByVal textTW As String, ByVal textE As String)
        If InitValue(1) = "0" Then
            TreeView1.Nodes.Add(name, textC)
        ElseIf InitValue(1) = "2" Then
            TreeView1.Nodes.Add(name, textTW)
        Else
            TreeView1.Nodes.Add(name, textE)
        End If
    End Sub

    ''' <summary>Opens the page of the chosen node; Label1 holds its title first.</summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Label1.Text = e.Node.Text
        ' One Case a page, e.g. Case "Frm_X" : OpenPage(New Frm_X)
        Select Case e.Node.Name
        End Select
    End Sub

    ''' <summary>
    ''' Shows page inside Panel1 in place of the page on show, which is closed first, so that it
    ''' saves its values into IndataConfig.
    ''' </summary>
    Public Sub OpenPage(ByVal page As Form)
        For Each f As Form In OpenPages()
            f.Close()
        Next
        page.TopLevel = False
        page.FormBorderStyle = FormBorderStyle.None
        page.Location = New Point(0, 0)
        Panel1.Controls.Add(page)
        page.Show()
    End Sub

    ''' <summary>The pages open in Panel1.</summary>
    Public Function OpenPages() As List(Of Form)
        Dim l As New List(Of Form)
        For Each c As Control In Panel1.Controls
            If TypeOf c Is Form Then l.Add(c)
        Next
        Return l
    End Function

End Class
