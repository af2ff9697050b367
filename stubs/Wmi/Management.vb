' Stands for WMI (System.Management), a Windows service Mono does not implement. Compiled as
' source into the part that uses it (the program's frmAbout). Answers the Win32_ParallelPort,
' Win32_SerialPort and Win32_FloppyDrive queries from this machine's devices.
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementException
        Inherits SystemException
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ' The stand-in holds nothing that needs releasing, so Dispose has nothing to do.
    Public Class ManagementBaseObject
        Implements IDisposable
        Public ReadOnly Path As String
        Public Sub New(ByVal path As String)
            Me.Path = path
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject
        Public Sub New(ByVal path As String)
            MyBase.New(path)
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable
        Private ReadOnly m_Items As New List(Of ManagementBaseObject)
        Friend Sub New(ByVal devices As IEnumerable(Of String))
            For Each sDevice As String In devices
                m_Items.Add(New ManagementObject(sDevice))
            Next
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property
        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(m_Items)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Class ManagementObjectEnumerator
            Private ReadOnly m_Items As List(Of ManagementBaseObject)
            Private m_Index As Integer = -1
            Friend Sub New(ByVal items As List(Of ManagementBaseObject))
                m_Items = items
            End Sub
            Public Function MoveNext() As Boolean
                m_Index += 1
                Return m_Index < m_Items.Count
            End Function
            Public ReadOnly Property Current() As ManagementBaseObject
                Get
                    Return m_Items(m_Index)
                End Get
            End Property
        End Class
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable
        Private ReadOnly m_Query As String

        Public Sub New(ByVal queryString As String)
            m_Query = queryString
        End Sub

        ''' <summary>
        ''' The scope argument is ignored in this stub, so every query is answered from this
        ''' machine's devices, whereas the real searcher runs the query in the WMI namespace the
        ''' scope names.
        ''' </summary>
        Public Sub New(ByVal scope As String, ByVal queryString As String)
            m_Query = queryString
        End Sub

        ' The WMI class after FROM picks the device files that stand for its instances.
        Public Function [Get]() As ManagementObjectCollection
            Dim sClass As String = m_Query.Substring(m_Query.ToUpperInvariant().IndexOf(" FROM ") + 6).Trim()
            ' Only these three classes are answered in this stub and any other class throws
            ' ManagementException, whereas real WMI answers any class it knows; each result here
            ' carries only a device path, not the properties a real WMI object exposes through its
            ' indexer.
            Select Case sClass.ToUpperInvariant()
                Case "WIN32_PARALLELPORT"
                    Return New ManagementObjectCollection(Devices("parport*"))
                Case "WIN32_SERIALPORT"
                    Return New ManagementObjectCollection(SerialPorts())
                Case "WIN32_FLOPPYDRIVE"
                    Return New ManagementObjectCollection(Devices("fd?"))
                Case Else
                    Throw New ManagementException("Invalid class " & sClass)
            End Select
        End Function

        Private Shared Function Devices(ByVal pattern As String) As String()
            If Not Directory.Exists("/dev") Then Return New String() {}
            Return Directory.GetFiles("/dev", pattern)
        End Function

        ' A ttyS device is a port only where the kernel found a UART for it (type not 0).
        Private Shared Function SerialPorts() As List(Of String)
            Dim lPorts As New List(Of String)
            If Directory.Exists("/sys/class/tty") Then
                For Each sTty As String In Directory.GetDirectories("/sys/class/tty", "ttyS*")
                    Dim sType As String = Path.Combine(sTty, "type")
                    If File.Exists(sType) AndAlso File.ReadAllText(sType).Trim() <> "0" Then lPorts.Add(sTty)
                Next
            End If
            Return lPorts
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
