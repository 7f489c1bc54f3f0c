' Builds a machine fingerprint from hardware identifiers and saves it to a fixed file name in a
' folder the user picks. saveDog writes the first processor's ProcessorId followed directly by the
' first disk drive's PNPDeviceID, with no separator. Both lookups are shared functions that query
' WMI through late-bound objects.
Imports System.IO

Public Class Form_encryptionDog

    Private Sub Form_encryptionDog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub saveDog()
        ' 保存到一个文件
        FolderBrowserDialog1.ShowDialog()

        ' An empty path, as when no folder was chosen, skips writing.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            '调用File类的静态方法CreateText，创建一个StreamWriter对象实例，将其赋予StreamWriter类的变量objFileStream
            Dim objFileStream As StreamWriter = _
                File.CreateText(FolderBrowserDialog1.SelectedPath & "\加密狗.jm")
            objFileStream.Write(getCPUid() & getHardDiskid())
            objFileStream.Close()
            MsgBox("加密狗保存成功！")
        End If

    End Sub

    Public Shared Function getCPUid()
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim id
        objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}")

        objItems = objWMIService.InstancesOf("Win32_Processor")
        For Each objItem In objItems
            id = objItem.ProcessorId
            Exit For '只取第一个
        Next
        ' Only the first WMI instance is used; when none exists, id stays Nothing and is returned
        ' as such.
        Return id
    End Function
 
    Public Shared Function getHardDiskid()
        Dim objWMIService As Object
        Dim objItems As Object
        Dim objItem As Object
        Dim id

        objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}")
        objItems = objWMIService.InstancesOf("Win32_DiskDrive")
        For Each objItem In objItems
            id = objItem.pnpdeviceid
            Exit For '只取第一个
        Next
        Return id
    End Function
 
End Class
