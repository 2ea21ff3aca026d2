' Stores two settings by editing the application's own XML config file next to the running
' assembly. Each save loads the file, sets the value attribute of the appSettings "add" entry with
' the matching key, and saves it. The public fields are not written by these subs.
Imports System.IO
Imports System.Xml
Imports System.Reflection
Imports System.Configuration


Module Common
    Public PstrSukebanPath As String
    Public PintCheckDay As Integer
    Public Sub SaveFilePath(ByVal _value As String)
        Dim asm As Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        ' The file name is fixed, so Load throws if no file of that name sits beside the assembly.
        Dim strPath As String = Path.GetDirectoryName(asm.Location) + "\SukebanChecker.exe.config"
        Dim xmlDOC As New XmlDocument
        xmlDOC.Load(strPath)
        Dim nod As XmlNode
        For Each nod In xmlDOC.Item("configuration").Item("appSettings")
            ' If no entry has this key, nothing changes but the file is still saved.
            If nod.Name = "add" AndAlso nod.Attributes.GetNamedItem("key").Value = "SukebanPath" Then
                nod.Attributes.GetNamedItem("value").Value = _value
            End If
        Next
        xmlDOC.Save(strPath)
    End Sub

    ''' <summary>
    ''' The day is taken as a string, and nothing here checks that it is a number.
    ''' </summary>
    Public Sub SaveCheckDay(ByVal _value As String)
        Dim asm As Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim strPath As String = Path.GetDirectoryName(asm.Location) + "\SukebanChecker.exe.config"
        Dim xmlDOC As New XmlDocument
        xmlDOC.Load(strPath)
        Dim nod As XmlNode
        For Each nod In xmlDOC.Item("configuration").Item("appSettings")
            If nod.Name = "add" AndAlso nod.Attributes.GetNamedItem("key").Value = "CheckDay" Then
                nod.Attributes.GetNamedItem("value").Value = _value
            End If
        Next
        xmlDOC.Save(strPath)
    End Sub
End Module
