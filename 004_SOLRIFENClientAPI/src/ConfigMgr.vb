' Keeps the client's settings (server URL, upload naming flag, font size, display flags, upload
' ignore patterns, per-key column layouts and free key/value pairs) in memory and persists them to
' config.xml in a folder named by the constructor's code argument. The constructor works out the
' path, makes sure the folder exists and loads the file if it is present. LoadConfig copies fixed
' element paths into the fields, and SaveConfig rebuilds the whole document from the fields and
' overwrites the file. Both methods swallow every exception, so callers get no error signal, and a
' failed load keeps defaults for whatever it had not yet read.
Imports System
Imports System.Collections
Imports System.IO
Imports System.Xml

''' <summary>
''' Exposes the class to COM under the three fixed GUIDs below; changing any of them makes existing
''' COM registrations and clients refer to a different class.
''' </summary>
<ComClass(ConfigMgr.ClassId, ConfigMgr.InterfaceId, ConfigMgr.EventsId)>
Public Class ConfigMgr

    Public Const ClassId As String = "DEBC7C2D-149A-4907-A7C2-B9A58DFBA357"
    Public Const InterfaceId As String = "F5E35F22-7607-4A90-8395-BD415AD68ADA"
    Public Const EventsId As String = "6DEF4E5A-1650-4713-B7AD-AB3EEDB72F10"

    Private _url As String   '系统中用到的URL
    Private _newversionsamefilename As Boolean = True   '新上传的版本和以前上传的版本 文件名是否相同
    Private _fontsize As Double = 9   '字体大小
    Private _displayeformfolder As Boolean = True   '是否显示eForm目录
    Private _displaymyworkspace As Boolean = True     '是否显示我的工作空间
    Private _displaymytask As Boolean = True      '是否显示我的任务
    Private _columnsetting As Hashtable = New Hashtable  '缓存的列顺序和宽度定义记录
    ''' <summary>
    ''' Comma-separated file name patterns; this default stays in use until LoadConfig reads an
    ''' UploadIgnoreList element.
    ''' </summary>
    Private _uploadignorelist As String = "Thumb.db,*.tmp"
    Private _configpath As String    '存储 config.xml 的目录路径
    Private _customconfig As Hashtable = New Hashtable    '可供第三方使用的自定义配置字典
    ''' <summary>
    ''' Folder name under the derived base directory; set once by the constructor.
    ''' </summary>
    Private _pcode As String = ""

    ''' <summary>
    ''' Reads return an empty string for an unknown key, so a missing entry and an empty value look
    ''' the same; writes add or overwrite. Keys are matched case-sensitively, and changes reach disk
    ''' only through SaveConfig.
    ''' </summary>
    Public Property [CustomConfig](ByVal key As String) As String
        Get
            If _customconfig.ContainsKey(key) Then
                Return CType(_customconfig(key), String)
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            If _customconfig.ContainsKey(key) Then
                _customconfig(key) = value
            Else
                _customconfig.Add(key, value)
            End If
        End Set
    End Property

    Public Property [RectidocURL]() As String
        Get
            Return _url
        End Get
        Set(ByVal Value As String)
            _url = Value
        End Set
    End Property

    Public Property [NewVersionSameFilename]() As Boolean
        Get
            Return _newversionsamefilename
        End Get
        Set(ByVal Value As Boolean)
            _newversionsamefilename = Value
        End Set
    End Property

    Public Property [FontSize]() As Double
        Get
            Return _fontsize
        End Get
        Set(ByVal Value As Double)
            _fontsize = Value
        End Set
    End Property

    Public Property [DisplayEFormFolder]() As Boolean
        Get
            Return _displayeformfolder
        End Get
        Set(ByVal Value As Boolean)
            _displayeformfolder = Value
        End Set
    End Property

    Public Property [DisplayMyWorkspace]() As Boolean
        Get
            Return _displaymyworkspace
        End Get
        Set(ByVal Value As Boolean)
            _displaymyworkspace = Value
        End Set
    End Property

    Public Property [DisplayMyTask]() As Boolean
        Get
            Return _displaymytask
        End Get
        Set(ByVal Value As Boolean)
            _displaymytask = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lookup rules as CustomConfig: an empty string for an unknown key and add-or-overwrite
    ''' on write. SaveConfig stores each entry as a ColumnSetting element with id and value
    ''' attributes.
    ''' </summary>
    Public Property [ColumnSetting](ByVal key As String) As String
        Get
            If _columnsetting.ContainsKey(key) Then
                Return CType(_columnsetting(key), String)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            If _columnsetting.ContainsKey(key) Then
                _columnsetting(key) = Value
            Else
                _columnsetting.Add(key, Value)
            End If
        End Set
    End Property

    Public Property [UploadIgnoreList]() As String
        Get
            Return _uploadignorelist
        End Get
        Set(ByVal Value As String)
            _uploadignorelist = Value
        End Set
    End Property

    Public ReadOnly Property [ConfigPath]() As String
        Get
            Return _configpath
        End Get
    End Property

    Public Sub New(Optional ByVal code As String = "rectidoc2010")
        _pcode = code
        Dim userpath As String
        userpath = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData
        ' AllUsersApplicationData ends in company, product and version folders, so three parent
        ' steps reach the shared base. For example, C:\ProgramData\A\B\1.0 becomes C:\ProgramData,
        ' and with the default code the file is C:\ProgramData\rectidoc2010\config.xml.
        userpath = Path.GetDirectoryName(Path.GetDirectoryName(Path.GetDirectoryName(userpath)))
        ' Creating the folder here lets a later SaveConfig write the file without checking for the
        ' folder.
        If Not Directory.Exists(userpath & "\" & _pcode) Then
            Directory.CreateDirectory(userpath & "\" & _pcode)
        End If

        _configpath = userpath & "\" & _pcode & "\config.xml"

        ' With no file, every field keeps its initializer value.
        If File.Exists(_configpath) Then
            LoadConfig()
        End If
    End Sub

    Public Sub LoadConfig()
        Dim xmldoc As XmlDocument
        Try
            xmldoc = New XmlDocument()
            xmldoc.Load(_configpath)

            ' The elements are read in this order; a missing one makes InnerText throw on Nothing,
            ' the exception is swallowed, and the fields after it keep their previous values.
            _url = xmldoc.SelectSingleNode("System/RectidocURL").InnerText
            ' The text is converted implicitly. It must be True or False for the Booleans and a
            ' number in the current culture for Fontsize, which matches what SaveConfig writes on
            ' the same machine.
            _newversionsamefilename = xmldoc.SelectSingleNode("System/NewVersionSameFilename").InnerText
            _fontsize = xmldoc.SelectSingleNode("System/Fontsize").InnerText
            _displaymyworkspace = xmldoc.SelectSingleNode("System/DisplayMyWorkspace").InnerText
            _displaymytask = xmldoc.SelectSingleNode("System/DisplayMyTask").InnerText
            _uploadignorelist = xmldoc.SelectSingleNode("System/UploadIgnoreList").InnerText

            ' Add throws on a key that is already present, so calling LoadConfig again on the same
            ' instance, or a file with a repeated id or key, stops the load at that entry.
            For Each node As XmlNode In xmldoc.SelectNodes("System/ColumnSettings/ColumnSetting")
                _columnsetting.Add(node.Attributes("id").Value, node.Attributes("value").Value)
            Next

            For Each node As XmlNode In xmldoc.SelectNodes("System/CustomConfigs/CustomConfig")
                _customconfig.Add(node.Attributes("key").Value, node.Attributes("value").Value)
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes the same element and attribute names that LoadConfig reads, starting from an empty
    ''' document so the file holds exactly the current field values.
    ''' </summary>
    Public Sub SaveConfig()
        Dim xmldoc As XmlDocument
        Try
            xmldoc = New XmlDocument()

            Dim rootnode As XmlNode
            Dim node As XmlNode
            Dim node2 As XmlNode
            rootnode = xmldoc.AppendChild(xmldoc.CreateElement("System"))

            node = rootnode.AppendChild(xmldoc.CreateElement("RectidocURL"))
            node.InnerText = _url

            node = rootnode.AppendChild(xmldoc.CreateElement("NewVersionSameFilename"))
            node.InnerText = _newversionsamefilename

            node = rootnode.AppendChild(xmldoc.CreateElement("Fontsize"))
            node.InnerText = _fontsize

            node = rootnode.AppendChild(xmldoc.CreateElement("DisplayMyWorkspace"))
            node.InnerText = _displaymyworkspace

            node = rootnode.AppendChild(xmldoc.CreateElement("DisplayMyTask"))
            node.InnerText = _displaymytask

            node = rootnode.AppendChild(xmldoc.CreateElement("UploadIgnoreList"))
            node.InnerText = _uploadignorelist

            node = rootnode.AppendChild(xmldoc.CreateElement("ColumnSettings"))
            For Each key As String In _columnsetting.Keys
                node2 = node.AppendChild(xmldoc.CreateElement("ColumnSetting"))
                node2.Attributes.Append(xmldoc.CreateAttribute("id")).Value = key
                node2.Attributes.Append(xmldoc.CreateAttribute("value")).Value = _columnsetting(key)
            Next

            node = rootnode.AppendChild(xmldoc.CreateElement("CustomConfigs"))
            For Each key As String In _customconfig.Keys
                node2 = node.AppendChild(xmldoc.CreateElement("CustomConfig"))
                node2.Attributes.Append(xmldoc.CreateAttribute("key")).Value = key
                node2.Attributes.Append(xmldoc.CreateAttribute("value")).Value = _customconfig(key)
            Next

            ' The old file is removed before saving; any exception along the way is swallowed, so
            ' the caller cannot tell whether the file was written.
            If File.Exists(_configpath) Then
                File.Delete(_configpath)
            End If

            xmldoc.Save(_configpath)
        Catch ex As Exception
        End Try
    End Sub

End Class
