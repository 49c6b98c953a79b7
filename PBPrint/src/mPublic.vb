' Holds the program's shared state as public module fields: preview form size, per-panel-type
' arrays of names, descriptions, notes, color texts and option grid layout, bitmaps and labels,
' print and page selection, project and INI paths, and late-bound Excel and Word handles with
' their book, sheet and document names. Because every form reads and writes these same fields, any
' array must be sized before it is indexed. A resource module lazily creates one ResourceManager
' and returns named bitmaps for an optional culture. A settings class keeps one synchronized
' shared instance, and My.Settings returns it.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Autodesk.AutoCAD.Interop
Imports EXCELAPP = Microsoft.Office.Interop.Excel
Imports WORDAPP = Microsoft.Office.Interop.Word

Module mPublic
    Public FormPreviewHeight As Integer
    Public FormPreviewWidth As Integer


    ''' <summary>
    ''' The array fields declared without bounds start as Nothing, so indexing one before it is
    ''' sized with ReDim throws a NullReferenceException.
    ''' </summary>
    Public PanelOptionsView() As PBComm.cPanelBuilder.PanelOptionPreviewType
    Public OptionGridRowHeight(,) As Integer

    Public PanelTypeName() As String
    Public PanelTypeDescription() As String
    Public Notes(,) As String 'Notes(type, line): the three note lines of each panel type

    Public ShowColorLabel As Boolean = False
    ''' <summary>
    ''' ReDim Preserve can only change the last dimension of these three-dimensional arrays, so a
    ''' change to any earlier bound must size them again, which discards their contents.
    ''' </summary>
    Public InsideColorTextLabel(,,) As String
    Public OutsideColorTextLabel(,,) As String
    Public InsideColorTextTop(,,) As String
    Public OutsideColorTextTop(,,) As String
    Public OptionGridData(,,) As String
    Public Fabric_Color_Legend(,) As String
    Public ColorLabelIndex As Integer
    Public TypeCount As Integer

    Public PanelTypeDocument() As Bitmap
    Public PanelTypeDocument_tmp() As Bitmap
    Public surfaceImage As Bitmap
    Public ColorText_In() As Windows.Forms.Label
    Public ColorText_Out() As Windows.Forms.Label
    ''' <summary>
    ''' VB array bounds are upper-inclusive, so this holds two labels, indices 0 and 1. Both are
    ''' Nothing until label objects are assigned.
    ''' </summary>
    Public ColorLegend_Text(1) As Windows.Forms.Label
    ''' <summary>
    ''' Defaults to True, while ShowColorLabel above defaults to False, so the legend is shown and
    ''' the per-color labels are hidden until code changes them.
    ''' </summary>
    Public showColorLegend As Boolean = True

    Public OptionGridRows() As Integer
    Public OptionGridColWidth(,) As Integer

    Public SelectedTypes() As String
    Public TotalPanelType As Integer
    Public bPrint As Boolean
    Public CurrentPage As Integer


    Public FormIcon As System.Drawing.Icon
    Public SelectedListIndex As Integer '·¸±â ÆäÀÌÁö
    Public strTheProjectPath As String
    Public strPaneltypeName As String
    Public strTheProjectName As String
    Public strINIPath As String

    '==================================================================================
    '========== EXCEL °ÅÄÑÁÜÀÚ
    '//==================================================================================
    Public xlAPP As Object
    ''' <summary>
    ''' Members called on these Object fields are resolved only when executed, so a misspelled
    ''' member name surfaces as a run-time error, not a compile error.
    ''' </summary>
    Public XlBOok As Object
    Public XlSheet As Object
    Public BookName As String
    Public PreBookName As String
    Public SheetName As String
    Public SelectedRange As String

    '==================================================================================
    '========== WORD °ÅÄÑÁÜÀÚ
    '//==================================================================================
    Public wdApp As Object
    Public wdDoc As Object
    ''' <summary>
    ''' Unlike wdApp and wdDoc, this field is typed through the Word interop alias, so the project
    ''' must reference that interop assembly to compile.
    ''' </summary>
    Public wdDocRng As WORDAPP.Range
    Public DocName As String
    Public PreDocName As String

    Public RunInsideProjectSpec As Boolean '20120511 º¯¼ö Ãß°¡ - ÇÁ·ÎÁ§Æ® ½ºÆåÀ» ¿ÜºÎÇÁ·Î±×·¥À¸·Î µ¹¸®´Â °æ¿ì true·Î ÇØÁÖ¸é ÀüÃ¼ °áÁ¤¾ÈÇÁ·Î±×·¥ÀÌ exitµÈ´Ù.

End Module

Namespace My.Resources
    
    '''<summary>
    '''  ·ÎÄÉÀÏÈ­µÈ ¹®ÀÚ¿­ µî¸¦ °Ë»öÇÏ´Â µîÀÇ ÀÛ¾÷À» ¼öÇàÇÏ´Â Einzelne Klasse.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' Holds the manager once it exists. Every bitmap property below reads through it.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built on the first access and the same instance is returned on
                ' every later call.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' The base name must match the embedded resource name in the assembly that
                    ' contains this module, or lookups cannot find the resource set.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PBPrint.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Stays Nothing unless set. In that case GetObject falls back to the current
                ' thread's UI culture.
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property arrowGreenDown() As System.Drawing.Bitmap
            Get
                ' GetObject returns Nothing for a name that is not in the resource set, and CType
                ' of Nothing gives Nothing, so callers must check the result before drawing with
                ' it.
                Dim obj As Object = ResourceManager.GetObject("arrowGreenDown", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowGreenup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrowGreenup", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so that concurrent access to settings values is
        ''' serialized. It is created once, when the class is first used.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.PBPrint.My.MySettings
            Get
                ' Every use of My.Settings returns this one shared instance, so a value changed in
                ' one place is seen everywhere.
                Return Global.PBPrint.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
