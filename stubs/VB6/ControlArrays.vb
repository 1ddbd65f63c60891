Option Strict Off
Option Explicit On

'******************************************************************************
' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (Microsoft.VisualBasic.Compatibility.dll,
' the VB6 upgrade controls' arrays), which Mono does not ship. Only what the files call:
' ButtonArray and LabelArray made with New X(components), SetIndex(control, index) and
' BeginInit/EndInit through ISupportInitialize (001 fShokeihi, f_SelectFile).
' Compiled as source into the programs that use it.
'******************************************************************************
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly ObjControls As New System.Collections.Generic.Dictionary(Of Short, System.Windows.Forms.Control)

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal Container As System.ComponentModel.IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        'コントロールを配列の Index 番目として登録する
        Protected Sub BaseSetIndex(ByVal o As System.Windows.Forms.Control, ByVal Index As Short)
            ObjControls(Index) = o
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            MyBase.New(Container)
        End Sub

        Public Sub SetIndex(ByVal o As System.Windows.Forms.Button, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            MyBase.New(Container)
        End Sub

        Public Sub SetIndex(ByVal o As System.Windows.Forms.Label, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub
    End Class

End Namespace
