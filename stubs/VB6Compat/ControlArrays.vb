' Stand-in for the VB6 control arrays of Microsoft.VisualBasic.Compatibility (the VB6 compatibility
' library is not to be had here). Only what Form1 uses: the constructor taking an IContainer,
' ISupportInitialize, SetIndex / GetIndex, the default indexed property, and the Click / Scroll
' events raised with the member control as sender.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Class)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly members As New Dictionary(Of Short, T)

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal member As T, ByVal index As Short)
            members(index) = member
            Hook(member)
        End Sub

        Public Function GetIndex(ByVal member As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In members
                If pair.Value Is member Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return members(index)
            End Get
        End Property

        ''' <summary>
        ''' Only the button, label and scroll bar arrays override this. The text box, combo box and
        ''' menu item arrays therefore pass on no member events in this stub, unlike the
        ''' compatibility library, whose control arrays expose their members' events.
        ''' </summary>
        Protected Overridable Sub Hook(ByVal member As T)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal member As Button)
            AddHandler member.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Event Click As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal member As Label)
            AddHandler member.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class HScrollBarArray
        Inherits BaseControlArray(Of HScrollBar)
        Public Event Scroll As ScrollEventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal member As HScrollBar)
            AddHandler member.Scroll, Sub(sender, e) RaiseEvent Scroll(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
