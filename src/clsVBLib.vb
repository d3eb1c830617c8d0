' Keeps three in-memory DataTables, named "ham", "nhom" and "vidu", each read from and written to
' its own XML file. Callers set the three file-name properties, call OpenDB to load the tables,
' work through the query and edit methods, and call SaveDB to write them back; edits stay in
' memory until then. The query methods copy "ham" rows into a detached table, add columns looked
' up from "vidu" or "nhom", and then filter and sort the copy.
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Public Class clsVBLib
    'ham, vidu, nhom
    Private sPath As String
    Private File_name_ham As String
    Private File_name_nhom As String
    Private File_name_vidu As String
    ''' <summary>
    ''' These tables stay empty until OpenDB replaces them with the tables read from the files.
    ''' </summary>
    Private dt_ham As New DataTable
    Private dt_nhom As New DataTable
    Private dt_vidu As New DataTable
    Sub New()
        sPath = Application.StartupPath
        If (sPath.EndsWith("\") = False) Then sPath = sPath + "\"
    End Sub
    ReadOnly Property Table_Ham() As DataTable
        Get
            Return dt_ham
        End Get
    End Property
    ReadOnly Property Table_Nhom() As DataTable
        Get
            Return dt_nhom
        End Get
    End Property
    ReadOnly Property Table_Vidu() As DataTable
        Get
            Return dt_vidu
        End Get
    End Property
    Property Ten_File_Ham() As String
        Get
            Return File_name_ham
        End Get
        Set(ByVal value As String)
            File_name_ham = value
        End Set
    End Property
    Property Ten_File_Nhom() As String
        Get
            Return File_name_nhom
        End Get
        Set(ByVal value As String)
            File_name_nhom = value
        End Set
    End Property
    Property Ten_File_Vidu() As String
        Get
            Return File_name_vidu
        End Get
        Set(ByVal value As String)
            File_name_vidu = value
        End Set
    End Property
    ReadOnly Property Path() As String
        Get
            Return Me.sPath
        End Get
    End Property
    Sub OpenDB()
        Dim dataset_ham As New DataSet
        Dim dataset_nhom As New DataSet
        Dim dataset_vidu As New DataSet
        dataset_ham.ReadXml(File_name_ham)
        dataset_nhom.ReadXml(File_name_nhom)
        dataset_vidu.ReadXml(File_name_vidu)

        ' Tables("name") returns Nothing when the file holds no table of that name.
        dt_ham = dataset_ham.Tables("ham")
        dt_nhom = dataset_nhom.Tables("nhom")
        dt_vidu = dataset_vidu.Tables("vidu")
    End Sub
    Sub SaveDB()
        dt_ham.WriteXml(File_name_ham)
        dt_nhom.WriteXml(File_name_nhom)
        dt_vidu.WriteXml(File_name_vidu)
    End Sub
    ''' <summary>
    ''' Clone copies only the schema, and ImportRow copies each selected row, so edits to the result
    ''' never reach DTSource. An empty filter and an empty sort select every current row.
    ''' </summary>
    Function GetFunc(ByVal DTSource As DataTable, ByVal Filter As String, ByVal OrderBy As String) As DataTable
        Dim DTReturn As DataTable
        DTReturn = DTSource.Clone
        For Each r As DataRow In DTSource.Select(Filter, OrderBy)
            DTReturn.ImportRow(r)
        Next r
        Return DTReturn
    End Function
    Function GetFuncVD(ByVal Filter As String, ByVal OrderBy As String) As DataTable
        Dim dc As DataColumn
        Dim Dt As DataTable
        ' The copy takes the extra column, so dt_ham's schema is left unchanged.
        Dt = GetFunc(Me.dt_ham, "", "")
        dc = New DataColumn("NoiDung", Type.GetType("System.String"))
        Dt.Columns.Add(dc)
        Dim rows As DataRow() = dt_vidu.Select
        ' Every example row is compared with every copied row, so 3 examples and 10 functions make
        ' 30 comparisons. A function with no matching MaVD keeps NoiDung null.
        For i As Integer = 0 To rows.Length - 1
            For j As Integer = 0 To Dt.Rows.Count - 1
                If rows(i)("MaVD") = Dt.Rows(j)("MaViDu") Then
                    Dt.Rows(j)("NoiDung") = rows(i)("NoiDung")
                End If
            Next j
        Next i
        ' Filtering runs after the join, so Filter and OrderBy may refer to NoiDung.
        Dt = GetFunc(Dt, Filter, OrderBy)
        Return Dt
    End Function
    Function GetFuncNhom(ByVal Filter As String, ByVal OrderBy As String) As DataTable
        Dim dc As DataColumn
        Dim Dt As DataTable
        Dt = GetFunc(Me.dt_ham, "", "")
        dc = New DataColumn("TenNhom", Type.GetType("System.String"))
        Dt.Columns.Add(dc)
        dc = New DataColumn("Loai", Type.GetType("System.String"))
        Dt.Columns.Add(dc)
        Dim rows As DataRow() = dt_nhom.Select
        For i As Integer = 0 To rows.Length - 1
            For j As Integer = 0 To Dt.Rows.Count - 1
                ' This is the same join as in GetFuncVD, but it fills both Loai and TenNhom by
                ' matching MaNhom.
                If rows(i)("MaNhom") = Dt.Rows(j)("MaNhom") Then
                    Dt.Rows(j)("Loai") = rows(i)("Loai")
                    Dt.Rows(j)("TenNhom") = rows(i)("TenNhom")
                End If
            Next j
        Next i
        Dt = GetFunc(Dt, Filter, OrderBy)
        Return Dt
    End Function
    Function GetReader(ByRef DT As DataTable) As IDataReader
        Return DT.CreateDataReader
    End Function
    ''' <summary>
    ''' Delete removes rows added since the last load at once. Rows that were loaded are only marked
    ''' as deleted, and Select skips them from then on.
    ''' </summary>
    Sub Del(ByRef DTSource As DataTable, ByVal Filter As String)
        For Each r As DataRow In DTSource.Select(Filter)
            r.Delete()
        Next
    End Sub
    ''' <summary>
    ''' Filter must match at least one row, or row_tmp(0) throws. Only the first match's example is
    ''' considered. The example is deleted only when exactly one function refers to it, so an
    ''' example shared by two functions is kept.
    ''' </summary>
    Sub DelHam(ByVal Filter As String)
        Dim ID As String
        Dim row_tmp As DataRow()
        row_tmp = Me.Table_Ham.Select(Filter)
        ID = row_tmp(0)("MaViDu")
        row_tmp = Me.Table_Ham.Select("MaViDu='" & ID & "'")
        If (row_tmp.Length = 1) Then
            Me.Del(Me.Table_Vidu, "MaVD='" & ID & "'")
        End If
        Me.Del(Me.Table_Ham, Filter)
    End Sub
    Function AddHam(ByVal TenHam As String, ByVal MaNhom As String, ByVal MoTa As String, ByVal ThamSo As String, ByVal GhiChu As String, ByVal HamLienQuan As String, ByVal MaViDu As String) As Boolean
        Dim row_tmp As DataRow()
        ' A duplicate TenHam adds nothing and returns False.
        row_tmp = dt_ham.Select("TenHam='" + TenHam + "'")
        If (row_tmp.Length > 0) Then Return False
        ' Values fill columns by position, so the "ham" table's column order must match this
        ' argument order. The last two values are the creation date and the user name typed on the
        ' main form.
        Me.Table_Ham.Rows.Add(MaNhom, MaViDu, TenHam, MoTa, ThamSo, _
                              HamLienQuan, GhiChu, Me.FormatDate_VN(Today), frmMain.txtUser.Text)
        Return True

    End Function
    Function AddVD(ByVal NoiDung As String) As String
        Dim r As DataRow()
        Dim ID As String
        ' The highest MaVD, if any, only decides between the fixed first ID and a timestamp ID.
        r = Me.Table_Vidu.Select("", "MaVD DESC")
        If r.Length > 0 Then ID = r(0)("MaVD").ToString
        If ID = Nothing Or ID = "" Then
            ID = "V00001"
        Else
            ID = Me.CreateID()
        End If
        Me.Table_Vidu.Rows.Add(ID, NoiDung)
        Return ID
    End Function
    ''' <summary>
    ''' The edit is done as a delete followed by an add, so the row keeps its ID but moves to the
    ''' end of the table.
    ''' </summary>
    Sub EditVD(ByVal MaViDu As String, ByVal NoiDung As String)
        Me.Del(Me.Table_Vidu, "MaVD='" + MaViDu + "'")
        Me.Table_Vidu.Rows.Add(MaViDu, NoiDung)
    End Sub
    ''' <summary>
    ''' Splits the ID at its first digit and increments the numeric tail. For example, "V00041"
    ''' gives head "V" and tail 41, which becomes "V00042". An ID with no digit leaves an empty
    ''' tail, and CInt throws.
    ''' </summary>
    Private Function CreateID(ByVal ID As String) As String
        Dim i, j As Byte
        Dim Ma_so As Integer
        Dim head As String
        Dim tail As String
        i = 1
        j = Len(ID)
        For i = i To j
            If IsNumeric(Mid(ID, i, 1)) Then Exit For
        Next
        j = i
        head = Left(ID, j - 1)
        tail = Right(ID, Len(ID) - j + 1)
        Ma_so = CInt(tail)
        Ma_so = Ma_so + 1
        tail = Format(Ma_so, "00000")
        Return (head + tail)
    End Function
    Private Function CreateID() As String
        ' Gives a twelve-digit ID that is unique only to the second.
        Return Format(Now, "yyMMddHHmmss")
    End Function
    Private Function FormatDate_VN(ByVal mydate As Date) As String
        ' The date is written day first with no zero padding, so day 5 of month 3 gives "5/3/"
        ' followed by the year.
        Return mydate.Day & "/" & mydate.Month & "/" & mydate.Year
    End Function
End Class
