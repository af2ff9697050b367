' Stands for Crystal Reports' shared types (CrystalDecisions.Shared): a table's logon details.
Namespace CrystalDecisions.Shared

    Public Enum OpenReportMethod
        OpenReportByDefault = 0
        OpenReportByTempCopy = 1
    End Enum

    Public Class TableLogOnInfo
        Private ReadOnly m_ConnectionInfo As New ConnectionInfo
        Public ReadOnly Property ConnectionInfo() As ConnectionInfo
            Get
                Return m_ConnectionInfo
            End Get
        End Property
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
    End Class

End Namespace
