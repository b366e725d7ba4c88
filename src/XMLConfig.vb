''' <summary>
''' Keeps string settings as key and value rows in a one-table DataSet and saves them as XML, by
''' default to a file in the executing assembly's folder named after the assembly with a .cfg
''' extension. Each constructor works out the folder and default path and builds the table before
''' any optional load, and a given path replaces the default before loading. LoadXML replaces the
''' rows from the file and SaveXML writes them back. The indexer, Remove and the setter upper-case
''' and trim keys, so stored keys take that form.
''' </summary>
Public Class XMLConfig
    Const XML_Suffix As String = ".cfg"

    Dim _XMLPath As String
    Dim _AppPath As String
    Dim _ExeName As String
    Dim _Name As String
    Private _ds As System.Data.DataSet = New System.Data.DataSet

    ''' <summary>
    ''' The lower-cased executable name becomes the DataSet name, which WriteXml uses as the root
    ''' element.
    ''' </summary>
    Private Sub InitializeDataset()
        'Create table
        _ds.DataSetName = _ExeName.ToLower
        _ds.Tables.Add("appSettings")
        'Create columns
        _ds.Tables(0).Columns.Add("key", GetType(String))
        _ds.Tables(0).Columns.Add("value", GetType(String))
    End Sub

    Private Sub _New(ByVal LoadXML As YesNoEnum)
        _AppPath = System.Reflection.Assembly.GetExecutingAssembly.Location
        _ExeName = Dir$(_AppPath, FileAttribute.Normal)
        _Name = System.IO.Path.GetFileNameWithoutExtension(_AppPath)
        ' Dir$ yields only the file name, so cutting its length from the full location leaves the
        ' folder with its trailing separator, e.g. C:\App\tool.exe gives C:\App\.
        _AppPath = System.IO.Path.GetFullPath(Left$(_AppPath, Len(_AppPath) - Len(_ExeName)))
        ResetXMLPath()

        ' The table must exist before any load, since every accessor reads Tables(0).
        InitializeDataset()
        If LoadXML = YesNoEnum.Yes Then
            Me.LoadXML()
        End If
    End Sub

    Public Sub New()
        _New(YesNoEnum.No)
    End Sub

    Public Sub New(ByVal LoadXML As YesNoEnum)
        _New(LoadXML)
    End Sub

    Public Sub New(ByVal XMLPath As String, Optional ByVal LoadXML As YesNoEnum = YesNoEnum.No)
        ' No is passed so the default file is never read before the caller's path is set.
        _New(YesNoEnum.No)
        Me.XMLPath = XMLPath
        If LoadXML = YesNoEnum.Yes Then
            Me.LoadXML()
        End If
    End Sub

    Public Sub LoadXML()
        Try
            ' Clearing first makes a reload replace rows instead of appending them.
            _ds.Clear()
            _ds.ReadXml(_XMLPath, System.Data.XmlReadMode.InferSchema)
        Catch expFailedLoad As System.Exception
            Throw New System.Exception("Unable to load " & _XMLPath & ".")
        End Try
    End Sub


    Public Sub SaveXML()
        Try
            _ds.WriteXml(_XMLPath)
        Catch
            Throw New System.Exception("Could not save to " & _XMLPath & ".")
        End Try
    End Sub

    Default Public Property Value(ByVal Key As String) As String
        Get
            Dim vueMyView As System.Data.DataView = New System.Data.DataView(_ds.Tables(0))
            Dim iFoundRow As Integer = -1

            ' Find needs the view sorted on the searched column and gives -1 when nothing matches.
            vueMyView.Sort = "key"
            iFoundRow = vueMyView.Find(Key.ToUpper.Trim)

            If iFoundRow > -1 Then
                Return vueMyView(iFoundRow).Item("value")
            Else
                Throw New Exception("Cannot find the specified key.")
            End If
        End Get
        Set(ByVal Value As String)
            Dim vueMyView As System.Data.DataView = New System.Data.DataView(_ds.Tables(0))
            Dim iFoundRow As Integer = -1

            vueMyView.Sort = "key"
            iFoundRow = vueMyView.Find(Key.ToUpper.Trim)

            If iFoundRow = -1 Then
                ' The array order follows the key and value column order.
                Dim newRow() As String = {Key.ToUpper.Trim, Value}
                _ds.Tables(0).Rows.Add(newRow)
            Else
                vueMyView(iFoundRow).Item("key") = Key.ToUpper.Trim
                vueMyView(iFoundRow).Item("value") = Value
            End If
        End Set
    End Property

    Public Function KeyCount()
        Return _ds.Tables(0).Rows.Count
    End Function

    Public Sub Clear()
        _ds.Tables(0).Rows.Clear()
    End Sub

    Public Property XMLPath()
        Get
            Return _XMLPath
        End Get
        Set(ByVal Value)
            _XMLPath = Value
        End Set
    End Property

    Public Sub ResetXMLPath()
        ' With folder C:\App\ and assembly tool.exe this gives C:\App\tool.cfg.
        _XMLPath = _AppPath & _Name & XML_Suffix
    End Sub

    Public Sub Remove(ByVal Key As String)
        ' Remove a Key from the list.
        Dim vueMyView As System.Data.DataView = New System.Data.DataView(_ds.Tables(0))
        Dim iFoundRow As Integer = -1

        vueMyView.Sort = "key"
        iFoundRow = vueMyView.Find(Key.ToUpper.Trim)

        ' An absent key raises an exception instead of being ignored.
        If iFoundRow > -1 Then
            vueMyView(iFoundRow).Delete()
        Else
            Throw New Exception("Cannot find the specified key.")
        End If
    End Sub

    ''' <summary>
    ''' The live table is returned, so edits to it change the settings.
    ''' </summary>
    Public Function GetDataTable() As System.Data.DataTable
        Return _ds.Tables(0)
    End Function

    Public Enum YesNoEnum
        Yes
        No
    End Enum
End Class
