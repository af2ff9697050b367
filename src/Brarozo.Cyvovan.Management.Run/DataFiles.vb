Imports System.IO

''' <summary>
''' Jet found a data file whatever the case of its name, and the code writes the names in several
''' cases (P11D.MDB, p11d.mdb, CENTRALDB.MDB). Where a job reaches the data files through System.IO
''' (backup, restore, About), it takes the name of the file that is there.
''' </summary>
Module DataFiles

    Public Function DataFileName(ByVal sPath As String) As String
        Dim sFolder As String = Path.GetDirectoryName(sPath)
        If sFolder = "" Then sFolder = "."
        If File.Exists(sPath) OrElse Not Directory.Exists(sFolder) Then Return sPath
        For Each sFile As String In Directory.GetFiles(sFolder)
            If String.Equals(Path.GetFileName(sFile), Path.GetFileName(sPath), StringComparison.OrdinalIgnoreCase) Then Return sFile
        Next
        Return sPath
    End Function

End Module
