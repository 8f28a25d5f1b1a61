<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblCalranix = New System.Windows.Forms.LinkLabel()
        Me.wbrInternet = New System.Windows.Forms.WebBrowser()
        Me.btnShidrug = New System.Windows.Forms.Button()
        Me.lblCurrentVersion = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wbrAmazon = New System.Windows.Forms.WebBrowser()
        Me.wbrEbay = New System.Windows.Forms.WebBrowser()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCalranix
        '
        Me.lblCalranix.AutoSize = True
        Me.tlpMain.SetColumnSpan(Me.lblCalranix, 3)
        Me.lblCalranix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCalranix.Font = New System.Drawing.Font("David", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCalranix.Location = New System.Drawing.Point(244, 0)
        Me.lblCalranix.Name = "lblCalranix"
        Me.lblCalranix.Size = New System.Drawing.Size(495, 33)
        Me.lblCalranix.TabIndex = 6
        Me.lblCalranix.TabStop = True
        Me.lblCalranix.Text = "EbayZon Free Software - by: Calranix"
        Me.lblCalranix.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'wbrInternet
        '
        Me.tlpMain.SetColumnSpan(Me.wbrInternet, 5)
        Me.wbrInternet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbrInternet.Location = New System.Drawing.Point(3, 564)
        Me.wbrInternet.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrInternet.Name = "wbrInternet"
        Me.wbrInternet.ScriptErrorsSuppressed = True
        Me.wbrInternet.Size = New System.Drawing.Size(978, 95)
        Me.wbrInternet.TabIndex = 285
        Me.wbrInternet.Visible = False
        '
        'btnShidrug
        '
        Me.btnShidrug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShidrug.ForeColor = System.Drawing.Color.DarkRed
        Me.btnShidrug.Location = New System.Drawing.Point(745, 3)
        Me.btnShidrug.Name = "btnShidrug"
        Me.btnShidrug.Size = New System.Drawing.Size(236, 27)
        Me.btnShidrug.TabIndex = 298
        Me.btnShidrug.Text = "For New Version - Click Here"
        Me.btnShidrug.UseVisualStyleBackColor = True
        Me.btnShidrug.Visible = False
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.AutoSize = True
        Me.lblCurrentVersion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrentVersion.Location = New System.Drawing.Point(745, 33)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(236, 33)
        Me.lblCurrentVersion.TabIndex = 299
        Me.lblCurrentVersion.Text = "00.00.00"
        Me.lblCurrentVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCurrentVersion.Visible = False
        '
        'txtSearch
        '
        Me.tlpMain.SetColumnSpan(Me.txtSearch, 2)
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.Location = New System.Drawing.Point(244, 36)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(254, 20)
        Me.txtSearch.TabIndex = 300
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 33)
        Me.Label1.TabIndex = 301
        Me.Label1.Text = "Search for:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'wbrAmazon
        '
        Me.tlpMain.SetColumnSpan(Me.wbrAmazon, 2)
        Me.wbrAmazon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbrAmazon.Location = New System.Drawing.Point(504, 102)
        Me.wbrAmazon.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrAmazon.Name = "wbrAmazon"
        Me.tlpMain.SetRowSpan(Me.wbrAmazon, 3)
        Me.wbrAmazon.ScriptErrorsSuppressed = True
        Me.wbrAmazon.Size = New System.Drawing.Size(477, 423)
        Me.wbrAmazon.TabIndex = 302
        Me.wbrAmazon.Visible = False
        '
        'wbrEbay
        '
        Me.tlpMain.SetColumnSpan(Me.wbrEbay, 2)
        Me.wbrEbay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbrEbay.Location = New System.Drawing.Point(3, 102)
        Me.wbrEbay.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbrEbay.Name = "wbrEbay"
        Me.tlpMain.SetRowSpan(Me.wbrEbay, 3)
        Me.wbrEbay.ScriptErrorsSuppressed = True
        Me.wbrEbay.Size = New System.Drawing.Size(476, 423)
        Me.wbrEbay.TabIndex = 303
        Me.wbrEbay.Visible = False
        '
        'btnGo
        '
        Me.btnGo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGo.ForeColor = System.Drawing.Color.DarkRed
        Me.btnGo.Location = New System.Drawing.Point(504, 36)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(235, 27)
        Me.btnGo.TabIndex = 304
        Me.btnGo.Text = "Loading...Please Wait ..."
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 5
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.5!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.5!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.5!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.5!))
        Me.tlpMain.Controls.Add(Me.Label4, 0, 2)
        Me.tlpMain.Controls.Add(Me.Label3, 3, 2)
        Me.tlpMain.Controls.Add(Me.Label2, 0, 6)
        Me.tlpMain.Controls.Add(Me.btnShidrug, 4, 0)
        Me.tlpMain.Controls.Add(Me.wbrAmazon, 3, 3)
        Me.tlpMain.Controls.Add(Me.btnGo, 3, 1)
        Me.tlpMain.Controls.Add(Me.lblCurrentVersion, 4, 1)
        Me.tlpMain.Controls.Add(Me.lblCalranix, 1, 0)
        Me.tlpMain.Controls.Add(Me.Label1, 0, 1)
        Me.tlpMain.Controls.Add(Me.txtSearch, 1, 1)
        Me.tlpMain.Controls.Add(Me.wbrEbay, 0, 3)
        Me.tlpMain.Controls.Add(Me.wbrInternet, 0, 7)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 8
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpMain.Size = New System.Drawing.Size(984, 662)
        Me.tlpMain.TabIndex = 305
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.SeaShell
        Me.tlpMain.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(3, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(476, 33)
        Me.Label4.TabIndex = 307
        Me.Label4.Text = "Ebay"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.DimGray
        Me.tlpMain.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(504, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(477, 33)
        Me.Label3.TabIndex = 306
        Me.Label3.Text = "Amazon"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.tlpMain.SetColumnSpan(Me.Label2, 5)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(3, 528)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(978, 33)
        Me.Label2.TabIndex = 305
        Me.Label2.Text = "Recommended"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 662)
        Me.Controls.Add(Me.tlpMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EbayZon"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCalranix As System.Windows.Forms.LinkLabel
    Friend WithEvents wbrInternet As System.Windows.Forms.WebBrowser
    Friend WithEvents btnShidrug As System.Windows.Forms.Button
    Friend WithEvents lblCurrentVersion As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents wbrAmazon As System.Windows.Forms.WebBrowser
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents wbrEbay As System.Windows.Forms.WebBrowser
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
