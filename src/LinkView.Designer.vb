Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class LinkView
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents DeleteLink As System.Windows.Forms.Button
    Public WithEvents LinkCaption As System.Windows.Forms.TextBox
    Public WithEvents PrevLink As System.Windows.Forms.Button
    Public WithEvents NextLink As System.Windows.Forms.Button
    Public WithEvents LinkIm As System.Windows.Forms.PictureBox
    Public WithEvents LinkPicView As System.Windows.Forms.Panel
    Public WithEvents LinkUpdate As System.Windows.Forms.Button
    Public WithEvents LinkName As System.Windows.Forms.Label
    Public WithEvents LinkNB As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents CurLinkNb As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DeleteLink = New System.Windows.Forms.Button()
        Me.LinkCaption = New System.Windows.Forms.TextBox()
        Me.PrevLink = New System.Windows.Forms.Button()
        Me.NextLink = New System.Windows.Forms.Button()
        Me.LinkPicView = New System.Windows.Forms.Panel()
        Me.LinkIm = New System.Windows.Forms.PictureBox()
        Me.LinkUpdate = New System.Windows.Forms.Button()
        Me.LinkName = New System.Windows.Forms.Label()
        Me.LinkNB = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CurLinkNb = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkPicView.SuspendLayout()
        CType(Me.LinkIm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DeleteLink
        '
        Me.DeleteLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DeleteLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.DeleteLink.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DeleteLink.Location = New System.Drawing.Point(783, 19)
        Me.DeleteLink.Name = "DeleteLink"
        Me.DeleteLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DeleteLink.Size = New System.Drawing.Size(123, 29)
        Me.DeleteLink.TabIndex = 10
        Me.DeleteLink.Text = "Delete Current link"
        Me.ToolTip1.SetToolTip(Me.DeleteLink, "Will delete the link, but not the file...")
        Me.DeleteLink.UseVisualStyleBackColor = False
        '
        'LinkCaption
        '
        Me.LinkCaption.AcceptsReturn = True
        Me.LinkCaption.BackColor = System.Drawing.SystemColors.Window
        Me.LinkCaption.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LinkCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkCaption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LinkCaption.Location = New System.Drawing.Point(32, 80)
        Me.LinkCaption.MaxLength = 0
        Me.LinkCaption.Multiline = True
        Me.LinkCaption.Name = "LinkCaption"
        Me.LinkCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkCaption.Size = New System.Drawing.Size(793, 41)
        Me.LinkCaption.TabIndex = 9
        '
        'PrevLink
        '
        Me.PrevLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PrevLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevLink.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrevLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevLink.Location = New System.Drawing.Point(495, 8)
        Me.PrevLink.Name = "PrevLink"
        Me.PrevLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevLink.Size = New System.Drawing.Size(41, 46)
        Me.PrevLink.TabIndex = 8
        Me.PrevLink.Text = "<"
        Me.PrevLink.UseVisualStyleBackColor = False
        '
        'NextLink
        '
        Me.NextLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NextLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextLink.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextLink.Location = New System.Drawing.Point(598, 8)
        Me.NextLink.Name = "NextLink"
        Me.NextLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextLink.Size = New System.Drawing.Size(41, 46)
        Me.NextLink.TabIndex = 7
        Me.NextLink.Text = ">"
        Me.NextLink.UseVisualStyleBackColor = False
        '
        'LinkPicView
        '
        Me.LinkPicView.BackColor = System.Drawing.SystemColors.Control
        Me.LinkPicView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LinkPicView.Controls.Add(Me.LinkIm)
        Me.LinkPicView.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkPicView.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkPicView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkPicView.Location = New System.Drawing.Point(8, 144)
        Me.LinkPicView.Name = "LinkPicView"
        Me.LinkPicView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkPicView.Size = New System.Drawing.Size(913, 595)
        Me.LinkPicView.TabIndex = 4
        Me.LinkPicView.TabStop = True
        '
        'LinkIm
        '
        Me.LinkIm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkIm.Location = New System.Drawing.Point(8, 8)
        Me.LinkIm.Name = "LinkIm"
        Me.LinkIm.Size = New System.Drawing.Size(898, 576)
        Me.LinkIm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LinkIm.TabIndex = 0
        Me.LinkIm.TabStop = False
        '
        'LinkUpdate
        '
        Me.LinkUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkUpdate.Location = New System.Drawing.Point(16, 12)
        Me.LinkUpdate.Name = "LinkUpdate"
        Me.LinkUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkUpdate.Size = New System.Drawing.Size(97, 33)
        Me.LinkUpdate.TabIndex = 0
        Me.LinkUpdate.Text = "Update"
        Me.LinkUpdate.UseVisualStyleBackColor = False
        '
        'LinkName
        '
        Me.LinkName.BackColor = System.Drawing.SystemColors.Control
        Me.LinkName.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkName.Location = New System.Drawing.Point(120, 57)
        Me.LinkName.Name = "LinkName"
        Me.LinkName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkName.Size = New System.Drawing.Size(671, 22)
        Me.LinkName.TabIndex = 6
        Me.LinkName.Text = "name"
        '
        'LinkNB
        '
        Me.LinkNB.BackColor = System.Drawing.SystemColors.Control
        Me.LinkNB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LinkNB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkNB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LinkNB.Location = New System.Drawing.Point(96, 127)
        Me.LinkNB.Name = "LinkNB"
        Me.LinkNB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkNB.Size = New System.Drawing.Size(41, 17)
        Me.LinkNB.TabIndex = 5
        Me.LinkNB.Text = "0"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(328, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "links"
        '
        'CurLinkNb
        '
        Me.CurLinkNb.BackColor = System.Drawing.SystemColors.Control
        Me.CurLinkNb.Cursor = System.Windows.Forms.Cursors.Default
        Me.CurLinkNb.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurLinkNb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CurLinkNb.Location = New System.Drawing.Point(296, 20)
        Me.CurLinkNb.Name = "CurLinkNb"
        Me.CurLinkNb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CurLinkNb.Size = New System.Drawing.Size(25, 17)
        Me.CurLinkNb.TabIndex = 2
        Me.CurLinkNb.Text = "0"
        Me.CurLinkNb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(176, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(129, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This page contains"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Current Link nb:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(540, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Browse"
        '
        'LinkView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(934, 742)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DeleteLink)
        Me.Controls.Add(Me.LinkCaption)
        Me.Controls.Add(Me.PrevLink)
        Me.Controls.Add(Me.NextLink)
        Me.Controls.Add(Me.LinkPicView)
        Me.Controls.Add(Me.LinkUpdate)
        Me.Controls.Add(Me.LinkName)
        Me.Controls.Add(Me.LinkNB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CurLinkNb)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "LinkView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "LinkView"
        Me.LinkPicView.ResumeLayout(False)
        CType(Me.LinkIm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
