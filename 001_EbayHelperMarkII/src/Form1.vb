' Holds the designer-side half of the main window: a Dispose override that releases the designer's
' component container, the WithEvents controls for listing prices, makes, models, finishes,
' shipping policies, templates and photos, and plain fields for three stream writers, a photo
' list, several strings and two companion forms.
Imports System.IO
Imports BaiqiSoft.HtmlEditorControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form's Dispose runs even if releasing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal, and the Nothing check covers a
            ' form whose designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label29 As Label
    Friend WithEvents txtReverbPrice As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtReverbModel As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtReverbMake As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents btnSelect24Photos As Button
    Friend WithEvents Label30 As Label
    Friend WithEvents cmbeBayShippingPolicy As ComboBox
    Friend WithEvents txtForInstrument As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents cmbReverbShippingPolicy As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label34 As Label
    Friend WithEvents txtFinishMaterial As TextBox
    Friend WithEvents cmbFinish As ComboBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtReverbFinish As TextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents chkHistoric As CheckBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents btnTemplates As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Button2 As Button
    Friend WithEvents txtTemplateName As TextBox
    Friend WithEvents btnSaveTemplate As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents lblPrices As Label

    Dim PicsSourceDir As String
    Private SellerCloudFilePath As String
    ''' <summary>
    ''' Without WithEvents, this editor's events need AddHandler rather than Handles clauses.
    ''' </summary>
    Friend txtDescription As BaiqiSoft.HtmlEditorControl.MstHtmlEditor
    ''' <summary>
    ''' Dispose above releases only the components container, so it never closes these writers.
    ''' </summary>
    Dim PropertiesWriter As StreamWriter
    Dim SpecificsWriter As StreamWriter
    Dim ImagesWriter As StreamWriter
    Dim Photos As List(Of String)
    Dim ReverbCategoryUUID As String
    Dim WeightsAndMeasures As String
    Dim separator As Char
    Dim LogoString As String
    Public aform2 As Form2
    Friend photoChooser As Form3
End Class
