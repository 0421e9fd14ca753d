' Stand-in for Microsoft Excel (EXCEL.EXE), which src/excel.vb starts with a report's rows written by
' DataTable.WriteXml (C:\Aktar\<report>.xml). Excel opens such an XML as a table, a column a field;
' Debian's gnumeric reads no such XML, so the rows are written beside it as CSV, which it opens.
Imports System.Data
Imports System.Diagnostics
Imports System.IO
Imports System.Linq

Module XmlAc

    Private Function Alan(ByVal deger As String) As String
        Return """" & deger.Replace("""", """""") & """"
    End Function

    Function Main(ByVal args As String()) As Integer
        Dim veri As New DataSet()
        ' Through a file stream, not as a URI: "C:/Aktar/..." would be read as one with the scheme "C".
        Using akis As Stream = File.OpenRead(args(0))
            veri.ReadXml(akis)
        End Using
        ' The full path: gnumeric too would read "C:" as a URI's scheme.
        Dim csv As String = Path.GetFullPath(Path.ChangeExtension(args(0), ".csv"))
        Using yazan As New StreamWriter(csv, False, New Text.UTF8Encoding(False))
            For Each tablo As DataTable In veri.Tables
                yazan.WriteLine(String.Join(",", tablo.Columns.Cast(Of DataColumn).Select(Function(k) Alan(k.ColumnName))))
                For Each satir As DataRow In tablo.Rows
                    yazan.WriteLine(String.Join(",", satir.ItemArray.Select(Function(d) Alan(Convert.ToString(d)))))
                Next
            Next
        End Using
        Process.Start(New ProcessStartInfo("gnumeric", """" & csv & """") With {.UseShellExecute = False})
        Return 0
    End Function

End Module
