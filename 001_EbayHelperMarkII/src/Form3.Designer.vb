<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        ListView1 = New ListView()
        ImageList1 = New ImageList(components)
        Button1 = New Button()
        SuspendLayout()
        ' 
        ' ListView1
        ' 
        ListView1.Dock = DockStyle.Fill
        ListView1.LargeImageList = ImageList1
        ListView1.Location = New Point(0, 0)
        ListView1.MultiSelect = True
        ListView1.Name = "ListView1"
        ListView1.Size = New Size(800, 400)
        ListView1.TabIndex = 0
        ListView1.UseCompatibleStateImageBehavior = False
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth32Bit
        ImageList1.ImageSize = New Size(200, 200)
        ImageList1.TransparentColor = Color.Transparent
        ' 
        ' Button1
        ' 
        Button1.Dock = DockStyle.Bottom
        Button1.Location = New Point(0, 400)
        Button1.Name = "Button1"
        Button1.Size = New Size(800, 50)
        Button1.TabIndex = 1
        Button1.Text = "Upload (selected photos are primary)"
        Button1.UseVisualStyleBackColor = True
        ' 
        ' Form3
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 450)
        Controls.Add(ListView1)
        Controls.Add(Button1)
        Name = "Form3"
        Text = "Choose the primary photos"
        ResumeLayout(False)
    End Sub

    Friend WithEvents ListView1 As ListView
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Button1 As Button
End Class
