''' <summary>
''' Checks whether a key file on disk is an RSA signature, under an embedded public key, of the MD5
''' hash of this machine's first processor ID and first disk drive PnP device ID. The check runs
''' when the form loads. The file's bytes are the signature, and the hash is computed fresh from WMI
''' queries, so a file signed for one machine fails on another whose IDs differ.
''' </summary>
Public Class Form_verifyKeyFile

    Private Sub Form_verifyKeyFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        doDecryptWithPublicKey()

    End Sub

    Public Function doDecryptWithPublicKey() As Boolean
        Try
            Dim FS As New System.IO.FileStream("C:\密钥.byte", IO.FileMode.Open)
            ' VB array bounds are inclusive, so Length - 1 sizes the buffer to exactly Length
            ' bytes.
            Dim S2(FS.Length - 1) As Byte
            FS.Read(S2, 0, CInt(FS.Length))
            FS.Close()

            '以下是另一方的特殊算法，保证相同的CPU和硬盘号才得到相同的MD5
            Dim s1 As System.Text.UTF8Encoding =
                New System.Text.UTF8Encoding()
            ' The CPU ID comes first and the disk ID second, joined with no separator; the signer
            ' must hash the identical UTF-8 string.
            Dim Data() As Byte = s1.GetBytes(getCPUid() & getHardDiskid())
            Dim MD As New System.Security.Cryptography.MD5CryptoServiceProvider()
            Dim result() As Byte = MD.ComputeHash(Data)

            Dim xmlstring As String = ("<RSAKeyValue>   <Modulus>slxKFTuNoUnmeRUQoZ3xVr32zXr2PtrNygRrQuuWJrMAayRAEtNbddwhiCA3w4nhQo2fyZJpn2LIEKKjlOO0JHbl4f5CA26ik8eOR9QUIcHHuKsaFsWArUvgco1dcU2k7gK9ahNeM86WAhPm4KH4pvFBlhpF5WVJ72oLtt2Xnpc=</Modulus>    <Exponent>AQAB</Exponent>    </RSAKeyValue>")

            '字符串是公钥。
            Dim n As New Security.Cryptography.RSACryptoServiceProvider

            '公钥赋值，将xml赋予密钥。
            n.FromXmlString(xmlstring)
            'must contain <RSAKeyValue> </RSAKeyValue> tags
            '配合指定的公钥接收数字签名，并解密出HASHh值，然后与数据的HASH值比较，来断定签名是否有效 
            Return n.VerifyHash(result, System.Security.Cryptography.CryptoConfig.MapNameToOID("MD5"), S2)
        Catch ex As Exception
            ' After the message the function ends without a Return, so it yields False.
            MsgBox(ex.Message)
        End Try

    End Function

    Public Shared Function getCPUid() As Object
        Dim objs
        Dim obj
        Dim objMOI = GetObject("winmgmts:{impersonationLevel=impersonate}")
        objs = objMOI.InstancesOf("Win32_Processor")

        For Each obj In objs
            ' Only the first instance is used. With no instances the function returns Nothing,
            ' which & turns into an empty string.
            getCPUid = obj.ProcessorId
            Exit For
        Next
    End Function

    Public Shared Function getHardDiskid() As Object
        Dim objs
        Dim obj
        Dim objMOI = GetObject("winmgmts:{impersonationLevel=impersonate}")
        objs = objMOI.InstancesOf("Win32_DiskDrive")

        For Each obj In objs
            ' Only the first drive that WMI enumerates contributes to the hash.
            getHardDiskid = obj.pnpdeviceid
            Exit For
        Next
    End Function
End Class
