' Stand-in for Infragistics.Win.UltraWinTabControl (Infragistics Windows Forms controls): the tab
' control, built on the Windows Forms TabControl. A tab can be hidden and shown again in its place.
Namespace Infragistics.Win.UltraWinTabControl

    Public Class UltraTabControl
        Inherits TabControl
        Implements ComponentModel.ISupportInitialize

        Public ReadOnly Property Tabs As UltraTabsCollection
        Public Property SharedControlsPage As UltraTabSharedControlsPage

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
        End Sub

        ''' <summary>The pages the designer adds become tab pages; the shared controls page is only kept.</summary>
        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New PageCollection(Me)
        End Function

        Private Class PageCollection
            Inherits TabControl.ControlCollection
            Public Sub New(owner As TabControl)
                MyBase.New(owner)
            End Sub
            Public Overrides Sub Add(value As Control)
                If TypeOf value Is UltraTabSharedControlsPage Then Return
                MyBase.Add(value)
            End Sub
        End Class

        ''' <summary>Shows the pages of the visible tabs, in the order of the tabs.</summary>
        Friend Sub ShowTabs()
            Dim pos As Integer = 0
            For Each t As UltraTab In Tabs
                If t.TabPage Is Nothing Then Continue For
                Dim shown As Boolean = TabPages.Contains(t.TabPage)
                If t.Visible Then
                    If Not shown Then TabPages.Insert(pos, t.TabPage)
                    pos += 1
                ElseIf shown Then
                    TabPages.Remove(t.TabPage)
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraTabsCollection
        Inherits ObjectModel.Collection(Of UltraTab)

        Private ReadOnly m_Owner As UltraTabControl

        Friend Sub New(owner As UltraTabControl)
            m_Owner = owner
        End Sub

        Public Sub AddRange(tabs As UltraTab())
            For Each t As UltraTab In tabs
                t.Owner = m_Owner
                Add(t)
            Next
            m_Owner.ShowTabs()
        End Sub
    End Class

    Public Class UltraTab
        Friend Owner As UltraTabControl
        Private m_Page As UltraTabPageControl
        Private m_Text As String = ""
        Private m_Visible As Boolean = True

        Public Property TabPage As UltraTabPageControl
            Get
                Return m_Page
            End Get
            Set(value As UltraTabPageControl)
                m_Page = value
                If value IsNot Nothing Then value.Text = m_Text
            End Set
        End Property

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(value As String)
                m_Text = value
                If m_Page IsNot Nothing Then m_Page.Text = value
            End Set
        End Property

        ''' <summary>Hiding takes the tab's page out of view; showing puts it back in its place.</summary>
        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                If Owner IsNot Nothing Then Owner.ShowTabs()
            End Set
        End Property
    End Class

    ''' <summary>A tab's page, holding the controls the designer adds to it.</summary>
    Public Class UltraTabPageControl
        Inherits TabPage
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

End Namespace
