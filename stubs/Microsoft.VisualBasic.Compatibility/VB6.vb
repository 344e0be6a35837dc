' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which can't be
' had here: only the members that the programs call, the control arrays of 003 and Format.
Namespace VB6

    ''' <summary>
    ''' Controls of one kind that the form numbers with SetIndex, as the Designer does.
    ''' </summary>
    Public MustInherit Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly indexes As New Dictionary(Of T, Short)

        Protected Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            indexes(o) = Index
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return indexes(o)
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return indexes.First(Function(entry) entry.Value = Index).Key
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits ControlArray(Of Button)

        ''' <summary>
        ''' Raised with the clicked button as sender.
        ''' </summary>
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Module Support

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As String
            Return Strings.Format(Expression, Style)
        End Function
    End Module
End Namespace
