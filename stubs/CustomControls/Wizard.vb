' Stand-in for the outside wizard control (CustomControls.Wizard) that the import forms use and that
' no package registry serves: a header with the page's Title and Description, the pages, and the
' Back / Next / Cancel / Help buttons. Written from the forms' calls; only the members they use.

Public Enum WizardPageStyle
    Standard
    Welcome
    Finish
End Enum

Public Class WizardPage
    Inherits Panel

    Private _title As String = ""
    Public Property Description As String = ""
    Public Property Style As WizardPageStyle = WizardPageStyle.Standard

    Public Property Title As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
            Invalidate()
        End Set
    End Property
End Class

Public Class Wizard
    Inherits UserControl

    Public Class BeforeSwitchPagesEventArgs
        Inherits EventArgs
        Public ReadOnly OldIndex As Integer
        Public NewIndex As Integer
        Public Cancel As Boolean
        Public Sub New(ByVal oldIndex As Integer, ByVal newIndex As Integer)
            Me.OldIndex = oldIndex
            Me.NewIndex = newIndex
        End Sub
    End Class

    Public Class AfterSwitchPagesEventArgs
        Inherits EventArgs
        Public ReadOnly OldIndex As Integer
        Public ReadOnly NewIndex As Integer
        Public Sub New(ByVal oldIndex As Integer, ByVal newIndex As Integer)
            Me.OldIndex = oldIndex
            Me.NewIndex = newIndex
        End Sub
    End Class

    Public Event BeforeSwitchPages(ByVal sender As Object, ByVal e As BeforeSwitchPagesEventArgs)
    Public Event AfterSwitchPages(ByVal sender As Object, ByVal e As AfterSwitchPagesEventArgs)
    Public Shadows Event Cancel(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Public Event Finish(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Pages As New PageCollection(Me)
    Public Property HeaderImage As Image
    Public Property WelcomeImage As Image
    Private ReadOnly btnBack As New Button With {.Text = "< &Back"}
    Private ReadOnly btnNext As New Button With {.Text = "&Next >"}
    Private ReadOnly btnCancel As New Button With {.Text = "Cancel"}
    Private ReadOnly btnHelp As New Button With {.Text = "&Help"}
    Private ReadOnly pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
    Private _selected As Integer = -1
    Private Const HeaderHeight As Integer = 64

    Public Class PageCollection
        Inherits System.Collections.ObjectModel.Collection(Of WizardPage)
        Private ReadOnly _owner As Wizard
        Friend Sub New(ByVal owner As Wizard)
            _owner = owner
        End Sub
        Public Sub AddRange(ByVal pages As WizardPage())
            For Each p As WizardPage In pages
                Add(p)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As WizardPage)
            MyBase.InsertItem(index, item)
            _owner.Attach(item)
        End Sub
    End Class

    Public Sub New()
        btnHelp.Left = 8
        For Each b As Button In New Button() {btnHelp, btnBack, btnNext, btnCancel}
            b.Top = 8
            b.Width = 85
            pnlButtons.Controls.Add(b)
        Next
        Controls.Add(pnlButtons)
        AddHandler btnBack.Click, Sub() SwitchTo(_selected - 1)
        AddHandler btnNext.Click, Sub() SwitchTo(_selected + 1)
        AddHandler btnCancel.Click, AddressOf CancelClick
        SetStyle(ControlStyles.ResizeRedraw, True)
        ArrangeButtons()
    End Sub

    Public Property BackText As String
        Get
            Return btnBack.Text
        End Get
        Set(ByVal value As String)
            btnBack.Text = value
        End Set
    End Property
    Public Property NextText As String
        Get
            Return btnNext.Text
        End Get
        Set(ByVal value As String)
            btnNext.Text = value
        End Set
    End Property
    Public Property CancelText As String
        Get
            Return btnCancel.Text
        End Get
        Set(ByVal value As String)
            btnCancel.Text = value
        End Set
    End Property
    Public Property HelpText As String
        Get
            Return btnHelp.Text
        End Get
        Set(ByVal value As String)
            btnHelp.Text = value
        End Set
    End Property
    Public Property NextEnabled As Boolean
        Get
            Return btnNext.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnNext.Enabled = value
        End Set
    End Property

    Friend Sub Attach(ByVal page As WizardPage)
        page.Visible = False
        If Not Controls.Contains(page) Then Controls.Add(page)
        AddHandler page.Paint, AddressOf PaintHeader
        If _selected < 0 Then ShowPage(0)
    End Sub

    Private Sub ArrangeButtons()
        btnCancel.Left = pnlButtons.Width - btnCancel.Width - 8
        btnNext.Left = btnCancel.Left - btnNext.Width - 8
        btnBack.Left = btnNext.Left - btnBack.Width
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        ArrangeButtons()
        If _selected >= 0 Then ShowPage(_selected)
    End Sub

    ''' <summary>Next / Back: BeforeSwitchPages may cancel or redirect, then AfterSwitchPages.</summary>
    Private Sub SwitchTo(ByVal index As Integer)
        If index < 0 OrElse index >= Pages.Count Then Return
        Dim before As New BeforeSwitchPagesEventArgs(_selected, index)
        RaiseEvent BeforeSwitchPages(Me, before)
        If before.Cancel OrElse before.NewIndex < 0 OrElse before.NewIndex >= Pages.Count Then Return
        Dim old As Integer = _selected
        ShowPage(before.NewIndex)
        RaiseEvent AfterSwitchPages(Me, New AfterSwitchPagesEventArgs(old, _selected))
    End Sub

    Private Sub ShowPage(ByVal index As Integer)
        For i As Integer = 0 To Pages.Count - 1
            Pages(i).Visible = (i = index)
        Next
        _selected = index
        Dim page As WizardPage = Pages(index)
        page.SetBounds(0, 0, Width, Math.Max(0, Height - pnlButtons.Height))
        btnBack.Enabled = index > 0 AndAlso page.Style <> WizardPageStyle.Finish
        btnNext.Visible = page.Style <> WizardPageStyle.Finish
        page.Invalidate()
    End Sub

    ''' <summary>On a Finish page the button ends the wizard; elsewhere it cancels, unless a handler says no.</summary>
    Private Sub CancelClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim form As Form = FindForm()
        If _selected >= 0 AndAlso Pages(_selected).Style = WizardPageStyle.Finish Then
            RaiseEvent Finish(Me, EventArgs.Empty)
            If form IsNot Nothing Then form.DialogResult = DialogResult.OK
        Else
            Dim args As New System.ComponentModel.CancelEventArgs()
            RaiseEvent Cancel(Me, args)
            If args.Cancel Then Return
            If form IsNot Nothing Then form.DialogResult = DialogResult.Cancel
        End If
        If form IsNot Nothing AndAlso Not form.Modal Then form.Close()
    End Sub

    ''' <summary>The header, on the page's own top band that the forms' designers leave free.</summary>
    Private Sub PaintHeader(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim page As WizardPage = CType(sender, WizardPage)
        Dim image As Image = If(page.Style = WizardPageStyle.Standard, HeaderImage, WelcomeImage)
        e.Graphics.FillRectangle(Brushes.White, 0, 0, Width, HeaderHeight)
        If image IsNot Nothing Then e.Graphics.DrawImage(image, Width - image.Width - 8, 8)
        Using bold As New Font(Font, FontStyle.Bold)
            e.Graphics.DrawString(page.Title, bold, Brushes.Black, 12, 10)
        End Using
        e.Graphics.DrawString(page.Description, Font, Brushes.Black, 24, 32)
    End Sub
End Class
