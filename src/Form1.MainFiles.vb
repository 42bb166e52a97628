' Puts three fixed text file names into the first three MainFiles slots.
Partial Public Class Form1
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Public Sub mainfilesarray()
        MainFiles(0) = "test1.txt"
        MainFiles(1) = "test2.txt"
        MainFiles(2) = "test3.txt"
    End Sub

End Class
