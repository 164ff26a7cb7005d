<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is shared with the other Partial parts of frmMain. When the class declares
    ''' no Sub New of its own, the DesignerGenerated attribute lets the Visual Basic compiler supply
    ''' a constructor that calls InitializeComponent. A hand-written Sub New has to make that call
    ''' itself, or none of these controls get created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This field holds 0, the Int32 default, until code assigns it. Int32 and Integer are the same
    ''' type, so it mixes freely with the Integer fields below. Like the other Public fields here,
    ''' it is a plain field, so any class holding the form can change it without running any frmMain
    ''' code.
    ''' </summary>
    Public currentlandid As Int32 'ID-ul curent al fisei de teren
    ''' <summary>
    ''' This counter starts at 0 and lives only as long as this frmMain instance. A second form
    ''' instance keeps its own count.
    ''' </summary>
    Public intFisierCounter As Integer 'Contorul pentru fisierele noi
    ''' <summary>
    ''' True for a file that was never opened or saved to a path (the start without a file, Fisier
    ''' nou): Salveaza then asks where to save instead of writing to strFisierDeschis.
    ''' </summary>
    Public booFisierNou As Boolean 'Daca fisierul este nou sau a fost deschis
    ''' <summary>
    ''' This holds Nothing until first assigned, so code that reads it before a file is opened or
    ''' saved must allow for Nothing.
    ''' </summary>
    Public strFisierDeschis As String 'Fisierul deschis sau salvat
    ''' <summary>
    ''' Being Private, this field can be read or changed only by code in the parts of frmMain,
    ''' unlike the Public fields around it.
    ''' </summary>
    Private strFrmText As String
    ''' <summary>
    ''' The default is False. As a Public field it can be set from outside the form, and setting it
    ''' runs no frmMain code.
    ''' </summary>
    Public booInputIncorect As Boolean

End Class
