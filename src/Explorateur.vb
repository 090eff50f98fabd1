''' <summary>
''' Lets the user browse drives to a .dotm file and start its processing. Drives are listed on load,
''' and each folder is read only when it is expanded. Selecting a node puts its path in MyPathLabel,
''' which Button1 passes, with the SVOui choice, to Traiter_Fichier1 through shared variables. The
''' form is hidden rather than closed, so Traiter_Fichier2 can show it again.
''' </summary>
Public Class Explorateur


    Private Sub MytrView1_BeforeExpand(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) _
    Handles MytrView1.BeforeExpand
        Dim nodCurrent As System.Windows.Forms.TreeNode
        nodCurrent = e.Node
        ' Removes the "Expand" placeholder, or stale children from an earlier expansion, before
        ' the folder is read again.
        nodCurrent.Nodes.Clear()

        ' Errors, such as an unreadable folder, are swallowed, which leaves the node with whatever
        ' children were added before the error.
        Try

            ' FullPath joins the nodes with "\", so a child of the root "/" reads "/\name", which
            ' Mono refuses; Windows paths hold no "/\".
            Dim tpCurrent As String = nodCurrent.FullPath.Replace("/\", "/")
            Dim tpDirectory As String

            'dossiers
            For Each tpDirectory In System.IO.Directory.GetDirectories(tpCurrent)
                ' The name is both key and text, and the "Expand" child shows an expand glyph
                ' without reading the folder yet.
                nodCurrent.Nodes.Add(System.IO.Path.GetFileName(tpDirectory), _
                    System.IO.Path.GetFileName(tpDirectory), _
                    1, 1).Nodes.Add("Expand")
            Next
            'files
            Dim tpFile As String
            For Each tpFile In _
            System.IO.Directory.GetFiles(tpCurrent)
                Dim strFileExtension As String
                strFileExtension = System.IO.Path.GetExtension(tpFile)
                ' Only files with the .dotm extension are listed, with image index 2; other files
                ' are skipped.
                Select Case strFileExtension
                    Case ".dotm"
                        nodCurrent.Nodes.Add(System.IO.Path.GetFileName(tpFile), _
                            System.IO.Path.GetFileName(tpFile), _
                           2, 2)
                End Select
            Next
        Catch Ex As Exception
        End Try
    End Sub

    Private Sub MytrView1_AfterSelect(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.TreeViewEventArgs) _
    Handles MytrView1.AfterSelect
        MyPathLabel.Text = e.Node.FullPath.Replace("/\", "/")
    End Sub

    Private Sub Explorateur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MytrView1.Nodes.Clear()
        Dim tpDrive As System.IO.DriveInfo
        For Each tpDrive In System.IO.DriveInfo.GetDrives()
            Dim ndsRoot As System.Windows.Forms.TreeNode
            ndsRoot = MytrView1.Nodes.Add(tpDrive.Name)
            ndsRoot.Nodes.Add("Expand")
            ndsRoot.StateImageIndex = 1
        Next

        ' Make some icons in the ImageList to display the tree nodes. 
        Try
            ' Nodes use indices 0, 1 and 2 for these icons in this order; once one fails to load,
            ' the icons after it are not added.
            ImageList1.Images.Add(New System.Drawing.Icon("drive.ico", New Size(16, 16)))
            ImageList1.Images.Add(New System.Drawing.Icon("folder.ico", New Size(16, 16)))
            ImageList1.Images.Add(New System.Drawing.Icon("file.ico", New Size(16, 16)))

        Catch Ex As Exception
        End Try

        ' Display the icons in the TreeView. 
        MytrView1.ImageList = ImageList1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call GetTable()
        fichier = MyPathLabel.Text
        SV = SVOui.Checked
        Me.Hide()
        Traiter_Fichier1()
    End Sub

    Private Sub ButtonFin_Click(sender As Object, e As EventArgs) Handles ButtonFin.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        AboutBox1.Show()
    End Sub
End Class
