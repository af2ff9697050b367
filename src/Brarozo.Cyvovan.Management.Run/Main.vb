Option Strict Off
Option Explicit On 

Imports Brarozo.Cyvovan.Common
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports Brarozo.Cyvovan.CCentralLicences

Public Module Main

    ''' <summary>
    ''' Only the first eight characters of this key become the DES key, as UTF-8 bytes, in both
    ''' Encrypt and Decrypt. DES needs exactly eight key bytes. Changing this value makes every
    ''' password already stored unreadable.
    ''' </summary>
    Public Const PWCODE As String = "PLACEHOLDER_KEY"

    ''' <summary>
    ''' GetPassword and WritePassword both read this connection string, and only Main assigns it, so
    ''' those functions depend on Main having run first.
    ''' </summary>
    Private sProviderClients As String

    <STAThread()> _
    Public Sub Main()

        ' The file name is appended directly to Globals.DataPath, so that path must already end
        ' with a directory separator.
        sProviderClients = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & Globals.DataPath & "centralDb.mdb"

        Dim oFrmMain As frmMain
        Dim oFrmStartup As frmStartup

        Dim oFrmSplash As New frmSplash()
        oFrmStartup = New frmStartup()

        oFrmSplash.Show()
        oFrmSplash.Refresh()

        Dim oLicences As New CLicencing(3)

        oFrmMain = New frmMain(oFrmSplash)
        ' Licensing, the startup dialog and the main form are reached only when frmMain reports it
        ' can load. Otherwise Main returns and the application ends.
        If oFrmMain.bCanLoad Then

            'Figure out Licences.

            oLicences.IsLicenced()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Both dialogs are modal, so they show one after the other. Main returns, and the
            ' process ends, once the main form closes.
            If oFrmMain.CanShow() Then
                oFrmSplash.Close()
                'Start up paused, so get user to press OK, then open the application.
                oFrmStartup.ShowDialog()
                oFrmMain.ShowDialog()
            Else
                System.Windows.Forms.MessageBox.Show("Unable to load " & System.Windows.Forms.Application.ProductName, System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Decrypts ProductPW from the first Licence row. Returns "" when there is no row or any
    ''' database error occurs. If the stored value fails to decrypt, Decrypt's error message is
    ''' returned instead of "".
    ''' </summary>
    Public Function GetPassword() As String
        Dim oCmd As OleDbCommand
        Dim oConn As OleDbConnection
        Dim oRs As OleDbDataReader
        Dim sSQL As String

        Try
            Dim sPassword As String

            sSQL = "SELECT ProductPW FROM Licence"
            oConn = New OleDbConnection(sProviderClients)
            oCmd = New OleDbCommand(sSQL, oConn)
            oCmd.CommandType = CommandType.Text
            oConn.Open()
            ' SingleRow limits the reader to the first row, so any later rows are ignored.
            oRs = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            If oRs.Read() = True Then
                sPassword = oRs("ProductPW").ToString()
                'Decrypt.
                sPassword = Decrypt(sPassword, PWCODE)
            Else
                sPassword = ""
            End If
            oRs.Close()
            oConn.Close()
            oRs = Nothing
            oCmd = Nothing
            oConn = Nothing
            Return sPassword
        Catch
            If Not oRs Is Nothing Then oRs.Close()
            If Not oConn Is Nothing Then oConn.Close()
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Encrypts the password and stores it. Returns True when the statement runs and False on any
    ''' exception. If Encrypt fails, its error text is the value written.
    ''' </summary>
    Public Function WritePassword(ByVal sPassword As String) As Boolean
        Dim oCmd As OleDbCommand
        Dim oConn As OleDbConnection
        Dim oRs As OleDbDataReader
        Dim sSQL As String

        Try
            'Encrypt
            sPassword = Encrypt(sPassword, PWCODE)
            ' With no WHERE clause, every row in Licence receives the same value. OleDb binds "?"
            ' by position, so the parameter name is ignored.
            sSQL = "UPDATE Licence SET ProductPW = ?"
            oConn = New OleDbConnection(sProviderClients)
            oCmd = New OleDbCommand(sSQL, oConn)
            oCmd.CommandType = CommandType.Text
            oCmd.Parameters.AddWithValue("@ProductPW", sPassword)
            oConn.Open()
            ' The update runs through ExecuteReader, and the reader is closed at once because it
            ' returns no rows.
            oRs = oCmd.ExecuteReader(CommandBehavior.SingleRow)
            oRs.Close()
            oConn.Close()
            oRs = Nothing
            oCmd = Nothing
            oConn = Nothing
            WritePassword = True
        Catch ex As Exception
            If Not oConn Is Nothing Then oConn.Close()
            WritePassword = False
        End Try

    End Function

    ''' <summary>
    ''' Encrypts with DES using the default CBC mode and PKCS7 padding, then Base64-encodes the
    ''' result. For example, 5 bytes of text pad to one 8-byte block, which becomes 12 Base64
    ''' characters. Empty text still yields one full padding block.
    ''' </summary>
    Private Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String
        Dim byKey() As Byte = {}
        ' Decrypt must use exactly these IV bytes to recover the text.
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(strEncrKey, 8))

            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim des As New DESCryptoServiceProvider()
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray())

        Catch ex As Exception
            ' Returning the error message means a caller cannot tell a failure from real
            ' ciphertext.
            Return ex.Message
        End Try
    End Function

    Private Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Microsoft.VisualBasic.Left(sDecrKey, 8))
            Dim des As New DESCryptoServiceProvider()
            ' Malformed Base64 throws here, and the catch below then returns the exception
            ' message.
            inputByteArray = Convert.FromBase64String(strText)
            ' An empty cipher text is an empty password; Mono's DES throws on it where .NET gave "".
            If inputByteArray.Length = 0 Then Return ""
            Dim ms As New MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return encoding.GetString(ms.ToArray)

        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

End Module
