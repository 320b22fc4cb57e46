' Keeps one DataTable per XML file and offers select, save, insert and update operations on it.
' Each operation reads the whole file into a DataTable and works on it in memory; operations that
' change data serialize the whole table back over the file. Every public method first resolves the
' path, file name and encoding through SetParams, falling back from the argument to the instance
' properties and then to defaults. Path and file are joined with a backslash. Failures are not
' thrown to the caller: the method returns False and records the message in the Exception
' property, which the constructors reset.
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Namespace XMLDatabase

Public Class XmlDb
    Implements IDisposable
#Region "プロパティ"
    Private PRP_DataPath As String = String.Empty
    Private PRP_FileName As String = String.Empty
    Private PRP_Encode As System.Text.Encoding = Encoding.Default
    ''' <summary>
    ''' Holds the last recorded failure. SetException sets it and only ClearException, called from
    ''' the constructors, resets it, so Status stays True through later successful calls.
    ''' </summary>
    Private PRP_Exception As ExceptionInfo

    Public Property DataPath As String
        Get
            Return PRP_DataPath
        End Get
        Set(ByVal value As String)
            PRP_DataPath = value
        End Set
    End Property

    Public Property FileName As String
        Get
            Return PRP_FileName
        End Get
        Set(ByVal value As String)
            PRP_FileName = value
        End Set
    End Property

    Public Property Encode As System.Text.Encoding
        Get
            Return PRP_Encode
        End Get
        Set(ByVal value As System.Text.Encoding)
            PRP_Encode = value
        End Set
    End Property

    Public ReadOnly Property Exception As ExceptionInfo
        Get
            Return PRP_Exception
        End Get
    End Property

    ''' <summary>
    ''' Status True means a failure was recorded and Message holds its text; False with an empty
    ''' Message is the cleared state.
    ''' </summary>
    Public Structure ExceptionInfo
        Public Status As Boolean
        Public Message As String
    End Structure
#End Region
#Region "公開メソッド"
    Public Function SelectAll(ByRef Table As DataTable, _
                              Optional ByVal Path As String = "", _
                              Optional ByVal File As String = "", _
                              Optional ByVal Encode As Encoding = Nothing) As Boolean

        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' データの読み込み
            Table = ReadToData(Path & "\" & File, Encode)

            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function

    Public Function SelectRows(ByRef Table As DataTable, _
                               ByVal QueryWhere As String, _
                               Optional ByVal QueryOption As String = "", _
                               Optional ByVal Path As String = "", _
                               Optional ByVal File As String = "", _
                               Optional ByVal Encode As Encoding = Nothing) As Boolean

        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' データの読み込み
            Dim dt As DataTable = ReadToData(Path & "\" & File, Encode)

            ' データの存在チェック
            dt.DefaultView.RowFilter = QueryWhere & If(QueryOption.Equals(String.Empty), String.Empty, Space(1) & QueryOption)
            ' ToTable copies only the rows that pass the filter into a new table, so Table shares
            ' no rows with the table read from the file.
            Table = dt.DefaultView.ToTable

            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function

    Public Function SelectValue(ByRef Value As String, _
                                ByVal ColumnName As String, _
                               ByVal QueryWhere As String, _
                               Optional ByVal QueryOption As String = "", _
                               Optional ByVal Path As String = "", _
                               Optional ByVal File As String = "", _
                               Optional ByVal Encode As Encoding = Nothing) As Boolean

        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' データの読み込み
            Dim dt As DataTable = ReadToData(Path & "\" & File, Encode)

            ' データの存在チェック
            dt.DefaultView.RowFilter = QueryWhere & If(QueryOption.Equals(String.Empty), String.Empty, Space(1) & QueryOption)
            Dim wDT As DataTable = dt.DefaultView.ToTable

            ' データによる分岐
            If wDT.Rows.Count = 0 Then
                Value = Nothing
            ElseIf wDT.Rows.Count.Equals(1) Then
                Value = wDT.Rows(0)(ColumnName).ToString
            Else
                SetException("該当する行が複数存在するため値を特定できません")
                Exit Try
            End If

            ' 正常終了
            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function

    Public Function SaveAll(ByVal Table As DataTable, _
                            Optional ByVal Path As String = "", _
                            Optional ByVal File As String = "", _
                            Optional ByVal Encode As Encoding = Nothing) As Boolean

        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' Xmlへの書き込み実行
            WriteToXML(Path & "\" & File, Table, Encode)

            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function

    Public Function InsertRows(ByVal Rows() As DataRow, _
                               Optional ByVal Path As String = "", _
                               Optional ByVal File As String = "", _
                               Optional ByVal Encode As Encoding = Nothing) As Boolean

        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' データの読み込み
            Dim Table As DataTable = ReadToData(Path & "\" & File, Encode)

            ' 行を追加する
            If Rows IsNot Nothing Then
                For Each wRow As DataRow In Rows
                    ' Only the values are copied, by column position, so rows from another table
                    ' can be added as long as their columns line up with the file's table.
                    Table.Rows.Add(wRow.ItemArray)
                Next
            End If

            ' Xmlへの書き込み実行
            WriteToXML(Path & "\" & File, Table, Encode)

            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function

    Public Function UpdateRow(ByVal Columns As Dictionary(Of String, Object), _
                              ByVal KeyColumns() As String, _
                              Optional ByVal Path As String = "", _
                              Optional ByVal File As String = "", _
                              Optional ByVal Encode As Encoding = Nothing) As Boolean
        Dim rc As Boolean = False

        Try
            ' パラメータのチェック・設定
            SetParams(Path, File, Encode)

            ' データの読み込み
            Dim Table As DataTable = ReadToData(Path & "\" & File, Encode)

            ' 対象を検索
            For Each wRow As DataRow In Table.Rows
                Dim DataMatch As Boolean = True
                For Each KeyColumn As String In KeyColumns
                    ' Columns must hold a value for every key column, or the dictionary lookup
                    ' throws and the method returns False. Values are compared with Object.Equals,
                    ' so a boxed Integer 1 does not match a stored Long 1.
                    If Not wRow.Item(KeyColumn).Equals(Columns(KeyColumn)) Then
                        DataMatch = False
                        Exit For
                    End If
                Next
                ' 全てのキーが一致した場合
                If DataMatch Then
                    For Each Column As String In Columns.Keys
                        wRow.Item(Column) = Columns(Column)
                    Next
                End If
            Next

            ' Xmlへの書き込み実行
            WriteToXML(Path & "\" & File, Table, Encode)

            rc = True
        Catch ex As Exception
            SetException(ex.Message)
        End Try

        Return rc
    End Function
#End Region
#Region "デストラクタ・ファイナライザ"
    Public Sub New()
        Me.ClearException()
    End Sub
    Public Sub New(ByVal Path As String, ByVal File As String, Optional ByVal Encode As System.Text.Encoding = Nothing)
        DataPath = Path
        FileName = File
        ' Encode keeps its initial Encoding.Default unless a non-Nothing encoding is passed.
        If Not IsNothing(Encode) Then
            Me.Encode = Encode
        End If
        Me.ClearException()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        MyBase.Finalize()
    End Sub
#End Region
#Region "Xml操作(共通)"
    Private Sub SetException(ByVal Message As String)
        PRP_Exception.Status = True
        PRP_Exception.Message = Message
    End Sub

    Private Sub ClearException()
        PRP_Exception.Status = False
        PRP_Exception.Message = String.Empty
    End Sub

    Private Function ReadToData(ByVal FileFullPath As String, ByVal Encode As System.Text.Encoding) As DataTable
        Try
            Dim xml As New Xml.XmlDocument
            ' With no resolver, external resources that the document refers to are not fetched
            ' while loading.
            xml.XmlResolver = Nothing
            ' Whitespace is kept so that whitespace-only text, such as a cell holding only spaces,
            ' is not dropped before deserializing.
            xml.PreserveWhitespace = True
            xml.Load(FileFullPath)
            Dim xmlSerializer As New Xml.Serialization.XmlSerializer(GetType(DataTable))
            Dim xmlNodeReader As New Xml.XmlNodeReader(xml.DocumentElement)
            ' The serializer reads from the root element, so the file must hold a DataTable in the
            ' form XmlSerializer writes, as WriteToXML produces.
            Dim Dt As DataTable = DirectCast(xmlSerializer.Deserialize(xmlNodeReader), DataTable)
            xmlNodeReader.Close()
            Return Dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub WriteToXML(ByVal FileFullPath As String, _
                           ByVal Data As DataTable, _
                           ByVal Encode As System.Text.Encoding)
        Try
            ' A DataTable without a name cannot be serialized, so an unnamed table is named
            ' "MyData"; this also renames the caller's table object.
            If Data.TableName.Equals(String.Empty) Then
                Data.TableName = "MyData"
            End If

            Dim xmlSerializer As New Xml.Serialization.XmlSerializer(GetType(DataTable))
            ' The table is written to memory first, so a failing serializer leaves the file as it
            ' was; the file is overwritten only with the whole text.
            Dim xmlBuffer As New MemoryStream
            Dim xmlWriter As New StreamWriter(xmlBuffer, Encode)
            xmlSerializer.Serialize(xmlWriter, Data)
            ' Closing the writer flushes the encoded text into the buffer before ToArray reads it;
            ' ToArray still works on the closed stream.
            xmlWriter.Close()
            System.IO.File.WriteAllBytes(FileFullPath, xmlBuffer.ToArray)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub SetParams(ByRef Path As String, _
                          ByRef File As String, _
                          ByRef Encode As Encoding)
        Try
            ' パス未指定の場合はメンバ変数を参照する
            If Path.Equals(String.Empty) Then
                Path = PRP_DataPath
            End If
            ' パス未指定・メンバ変数なしの場合はDBを置いてある場所を参照する
            If Path.Equals(String.Empty) Then
                Path = My.Application.Info.DirectoryPath
            End If
            ' ファイル名が未指定の場合はメンバ変数を参照する
            If File.Equals(String.Empty) Then
                File = PRP_FileName
            End If
            ' ファイル名未指定・メンバ変数なしの場合はデフォルトのファイル名を使用する
            If File.Equals(String.Empty) Then
                ' The default file is the assembly name plus ".xml", in the resolved directory.
                File = My.Application.Info.AssemblyName & ".xml"
            End If
            ' 文字コードが未指定の場合はメンバ変数を参照する
            If IsNothing(Encode) Then
                Encode = PRP_Encode
            End If
            ' 文字コード未指定の場合はデフォルトの文字コードを設定する
            If IsNothing(Encode) Then
                Encode = Encoding.Default
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class

End Namespace
