' Extends TreeNode with a SubFoldersAdded flag that starts False on construction; the property
' reads and writes one private field and does nothing else.
Imports System.Windows.Forms

Public Class TreeNodeEx
    Inherits TreeNode
 
    Sub New(ByVal text As String)
        MyBase.New(text)
        Call Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()            
        Me.isSubFoldersAdded = False
    End Sub

    Public Property SubFoldersAdded() As Boolean
        Get
            Return Me.isSubFoldersAdded
        End Get
        Set(ByVal value As Boolean)
            Me.isSubFoldersAdded = value
        End Set
    End Property

    Private isSubFoldersAdded As Boolean


End Class
