''' <summary>
''' Designer-Teil von frm30400_Urlaubsverwaltung: InitializeComponent (von New in
''' frm30400_Urlaubsverwaltung.vb aufgerufen) für die in .Designer.vb, .2.designer.vb, .3.designer.vb
''' und .2.vb deklarierten Steuerelemente, dazu die dort fehlenden Tageszellen l603 bis l605.
''' Die 6 × 37 Tageszellen l101 … l637 liegen direkt auf dem Formular, damit subANZEIGEN sie mit
''' Controls("L" &amp; Nummer) findet: Spalte n (Monat) links bei intLINKS(n-1), Zelle c oben bei
''' 172 + 20·c, also bündig mit den Balken (oben 152 + (c+1)·20, links 152/394/629/859/1091/1331).
''' </summary>
Partial Class frm30400_Urlaubsverwaltung
    Inherits System.Windows.Forms.Form

    Friend WithEvents l603 As System.Windows.Forms.Label
    Friend WithEvents l604 As System.Windows.Forms.Label
    Friend WithEvents l605 As System.Windows.Forms.Label

    ' Linke Kante der Tageszellen je Monatsspalte (48 px vor der ersten Balkenposition).
    Private ReadOnly intLINKS() As Integer = {104, 346, 581, 811, 1043, 1283}

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LBLH00 = New System.Windows.Forms.Label()
        Me.LBLH01 = New System.Windows.Forms.Label()
        Me.LBLH02 = New System.Windows.Forms.Label()
        Me.BUTH01 = New System.Windows.Forms.Button()
        Me.BUTH02 = New System.Windows.Forms.Button()
        Me.BUTH03 = New System.Windows.Forms.Button()
        Me.LBLABTL = New System.Windows.Forms.Label()
        Me.txtABNR = New System.Windows.Forms.TextBox()
        Me.txtABTL = New System.Windows.Forms.TextBox()
        Me.butABTL = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.LBLH00)
        Me.Panel1.Controls.Add(Me.BUTH03)
        Me.Panel1.Controls.Add(Me.LBLH02)
        Me.Panel1.Controls.Add(Me.BUTH02)
        Me.Panel1.Controls.Add(Me.LBLH01)
        Me.Panel1.Controls.Add(Me.BUTH01)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1540, 56)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Urlaubsantrag_50px
        Me.PictureBox1.Location = New System.Drawing.Point(33, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'LBLH00
        '
        Me.LBLH00.AutoSize = True
        Me.LBLH00.BackColor = System.Drawing.Color.Transparent
        Me.LBLH00.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH00.ForeColor = System.Drawing.Color.White
        Me.LBLH00.Location = New System.Drawing.Point(95, 18)
        Me.LBLH00.Name = "LBLH00"
        Me.LBLH00.Text = "URLAUBSPLANUNG"
        '
        'BUTH03
        '
        Me.BUTH03.BackColor = System.Drawing.Color.Transparent
        Me.BUTH03.FlatAppearance.BorderSize = 0
        Me.BUTH03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH03.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH03.ForeColor = System.Drawing.Color.White
        Me.BUTH03.Image = My.Resources.Resources.Koffer_24px
        Me.BUTH03.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH03.Location = New System.Drawing.Point(1040, 11)
        Me.BUTH03.Name = "BUTH03"
        Me.BUTH03.Size = New System.Drawing.Size(195, 36)
        Me.BUTH03.TabIndex = 3
        Me.BUTH03.Text = "URLAUBSANTRÄGE"
        Me.BUTH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH03.UseVisualStyleBackColor = False
        '
        'LBLH02
        '
        Me.LBLH02.AutoSize = True
        Me.LBLH02.BackColor = System.Drawing.Color.Transparent
        Me.LBLH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH02.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH02.Location = New System.Drawing.Point(1240, 18)
        Me.LBLH02.Name = "LBLH02"
        Me.LBLH02.Text = "|"
        '
        'BUTH02
        '
        Me.BUTH02.BackColor = System.Drawing.Color.Transparent
        Me.BUTH02.FlatAppearance.BorderSize = 0
        Me.BUTH02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH02.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH02.ForeColor = System.Drawing.Color.White
        Me.BUTH02.Image = My.Resources.Resources.Drucken_24px
        Me.BUTH02.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH02.Location = New System.Drawing.Point(1260, 11)
        Me.BUTH02.Name = "BUTH02"
        Me.BUTH02.Size = New System.Drawing.Size(130, 36)
        Me.BUTH02.TabIndex = 2
        Me.BUTH02.Text = "DRUCKEN"
        Me.BUTH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH02.UseVisualStyleBackColor = False
        '
        'LBLH01
        '
        Me.LBLH01.AutoSize = True
        Me.LBLH01.BackColor = System.Drawing.Color.Transparent
        Me.LBLH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBLH01.ForeColor = System.Drawing.Color.FromArgb(87, 87, 87)
        Me.LBLH01.Location = New System.Drawing.Point(1390, 18)
        Me.LBLH01.Name = "LBLH01"
        Me.LBLH01.Text = "|"
        '
        'BUTH01
        '
        Me.BUTH01.BackColor = System.Drawing.Color.Transparent
        Me.BUTH01.FlatAppearance.BorderSize = 0
        Me.BUTH01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BUTH01.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUTH01.ForeColor = System.Drawing.Color.White
        Me.BUTH01.Image = My.Resources.Resources.Aufklapppfeil_inaktiv_15px
        Me.BUTH01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BUTH01.Location = New System.Drawing.Point(1410, 11)
        Me.BUTH01.Name = "BUTH01"
        Me.BUTH01.Size = New System.Drawing.Size(110, 36)
        Me.BUTH01.TabIndex = 1
        Me.BUTH01.Text = "ZURÜCK"
        Me.BUTH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BUTH01.UseVisualStyleBackColor = False
        '
        'LBLABTL
        '
        Me.LBLABTL.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.LBLABTL.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.LBLABTL.Location = New System.Drawing.Point(60, 125)
        Me.LBLABTL.Name = "LBLABTL"
        Me.LBLABTL.Size = New System.Drawing.Size(95, 21)
        Me.LBLABTL.Text = "Abteilung:"
        '
        'txtABNR
        '
        Me.txtABNR.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABNR.Location = New System.Drawing.Point(160, 123)
        Me.txtABNR.Name = "txtABNR"
        Me.txtABNR.ReadOnly = True
        Me.txtABNR.Size = New System.Drawing.Size(70, 21)
        Me.txtABNR.TabIndex = 4
        '
        'txtABTL
        '
        Me.txtABTL.BackColor = System.Drawing.Color.AliceBlue
        Me.txtABTL.Location = New System.Drawing.Point(235, 123)
        Me.txtABTL.Name = "txtABTL"
        Me.txtABTL.ReadOnly = True
        Me.txtABTL.Size = New System.Drawing.Size(260, 21)
        Me.txtABTL.TabIndex = 5
        '
        'butABTL
        '
        Me.butABTL.Location = New System.Drawing.Point(500, 121)
        Me.butABTL.Name = "butABTL"
        Me.butABTL.Size = New System.Drawing.Size(40, 25)
        Me.butABTL.TabIndex = 6
        Me.butABTL.Text = "..."
        Me.butABTL.UseVisualStyleBackColor = True
        '
        'lblMONAT1 … lblMONAT6, lblWT01 … lblWT07, Label17, Label18, lblPERS1 … lblPERS10
        '
        Me.lblMONAT1 = funLABEL("lblMONAT1", intLINKS(0), 170, 230, "")
        Me.lblMONAT2 = funLABEL("lblMONAT2", intLINKS(1), 170, 230, "")
        Me.lblMONAT3 = funLABEL("lblMONAT3", intLINKS(2), 170, 230, "")
        Me.lblMONAT4 = funLABEL("lblMONAT4", intLINKS(3), 170, 230, "")
        Me.lblMONAT5 = funLABEL("lblMONAT5", intLINKS(4), 170, 230, "")
        Me.lblMONAT6 = funLABEL("lblMONAT6", intLINKS(5), 170, 230, "")
        Me.lblWT01 = funLABEL("lblWT01", 60, 192, 40, "Mo")
        Me.lblWT02 = funLABEL("lblWT02", 60, 212, 40, "Di")
        Me.lblWT03 = funLABEL("lblWT03", 60, 232, 40, "Mi")
        Me.lblWT04 = funLABEL("lblWT04", 60, 252, 40, "Do")
        Me.lblWT05 = funLABEL("lblWT05", 60, 272, 40, "Fr")
        Me.lblWT06 = funLABEL("lblWT06", 60, 292, 40, "Sa")
        Me.lblWT07 = funLABEL("lblWT07", 60, 312, 40, "So")
        Me.Label17 = funLABEL("Label17", 20, 170, 80, "Wochentag")
        Me.Label18 = funLABEL("Label18", intLINKS(0), 940, 300, "Mitarbeiter/innen:")
        Me.lblPERS1 = funLABEL("lblPERS1", intLINKS(0), 965, 330, "")
        Me.lblPERS2 = funLABEL("lblPERS2", intLINKS(0), 990, 330, "")
        Me.lblPERS3 = funLABEL("lblPERS3", intLINKS(0), 1015, 330, "")
        Me.lblPERS4 = funLABEL("lblPERS4", intLINKS(0), 1040, 330, "")
        Me.lblPERS5 = funLABEL("lblPERS5", intLINKS(0), 1065, 330, "")
        Me.lblPERS6 = funLABEL("lblPERS6", intLINKS(0) + 350, 965, 330, "")
        Me.lblPERS7 = funLABEL("lblPERS7", intLINKS(0) + 350, 990, 330, "")
        Me.lblPERS8 = funLABEL("lblPERS8", intLINKS(0) + 350, 1015, 330, "")
        Me.lblPERS9 = funLABEL("lblPERS9", intLINKS(0) + 350, 1040, 330, "")
        Me.lblPERS10 = funLABEL("lblPERS10", intLINKS(0) + 350, 1065, 330, "")
        Me.lblPERS1.Visible = False : Me.lblPERS2.Visible = False : Me.lblPERS3.Visible = False : Me.lblPERS4.Visible = False : Me.lblPERS5.Visible = False
        Me.lblPERS6.Visible = False : Me.lblPERS7.Visible = False : Me.lblPERS8.Visible = False : Me.lblPERS9.Visible = False : Me.lblPERS10.Visible = False
        '
        'l101 … l637 (Tageszellen)
        '
        Me.l101 = funTAG(101) : Me.l201 = funTAG(201) : Me.l301 = funTAG(301) : Me.l401 = funTAG(401) : Me.l501 = funTAG(501) : Me.l601 = funTAG(601)
        Me.l102 = funTAG(102) : Me.l202 = funTAG(202) : Me.l302 = funTAG(302) : Me.l402 = funTAG(402) : Me.l502 = funTAG(502) : Me.l602 = funTAG(602)
        Me.l103 = funTAG(103) : Me.l203 = funTAG(203) : Me.l303 = funTAG(303) : Me.l403 = funTAG(403) : Me.l503 = funTAG(503) : Me.l603 = funTAG(603)
        Me.l104 = funTAG(104) : Me.l204 = funTAG(204) : Me.l304 = funTAG(304) : Me.l404 = funTAG(404) : Me.l504 = funTAG(504) : Me.l604 = funTAG(604)
        Me.l105 = funTAG(105) : Me.l205 = funTAG(205) : Me.l305 = funTAG(305) : Me.l405 = funTAG(405) : Me.l505 = funTAG(505) : Me.l605 = funTAG(605)
        Me.l106 = funTAG(106) : Me.l206 = funTAG(206) : Me.l306 = funTAG(306) : Me.l406 = funTAG(406) : Me.l506 = funTAG(506) : Me.l606 = funTAG(606)
        Me.l107 = funTAG(107) : Me.l207 = funTAG(207) : Me.l307 = funTAG(307) : Me.l407 = funTAG(407) : Me.l507 = funTAG(507) : Me.l607 = funTAG(607)
        Me.l108 = funTAG(108) : Me.l208 = funTAG(208) : Me.l308 = funTAG(308) : Me.l408 = funTAG(408) : Me.l508 = funTAG(508) : Me.l608 = funTAG(608)
        Me.l109 = funTAG(109) : Me.l209 = funTAG(209) : Me.l309 = funTAG(309) : Me.l409 = funTAG(409) : Me.l509 = funTAG(509) : Me.l609 = funTAG(609)
        Me.l110 = funTAG(110) : Me.l210 = funTAG(210) : Me.l310 = funTAG(310) : Me.l410 = funTAG(410) : Me.l510 = funTAG(510) : Me.l610 = funTAG(610)
        Me.l111 = funTAG(111) : Me.l211 = funTAG(211) : Me.l311 = funTAG(311) : Me.l411 = funTAG(411) : Me.l511 = funTAG(511) : Me.l611 = funTAG(611)
        Me.l112 = funTAG(112) : Me.l212 = funTAG(212) : Me.l312 = funTAG(312) : Me.l412 = funTAG(412) : Me.l512 = funTAG(512) : Me.l612 = funTAG(612)
        Me.l113 = funTAG(113) : Me.l213 = funTAG(213) : Me.l313 = funTAG(313) : Me.l413 = funTAG(413) : Me.l513 = funTAG(513) : Me.l613 = funTAG(613)
        Me.l114 = funTAG(114) : Me.l214 = funTAG(214) : Me.l314 = funTAG(314) : Me.l414 = funTAG(414) : Me.l514 = funTAG(514) : Me.l614 = funTAG(614)
        Me.l115 = funTAG(115) : Me.l215 = funTAG(215) : Me.l315 = funTAG(315) : Me.l415 = funTAG(415) : Me.l515 = funTAG(515) : Me.l615 = funTAG(615)
        Me.l116 = funTAG(116) : Me.l216 = funTAG(216) : Me.l316 = funTAG(316) : Me.l416 = funTAG(416) : Me.l516 = funTAG(516) : Me.l616 = funTAG(616)
        Me.l117 = funTAG(117) : Me.l217 = funTAG(217) : Me.l317 = funTAG(317) : Me.l417 = funTAG(417) : Me.l517 = funTAG(517) : Me.l617 = funTAG(617)
        Me.l118 = funTAG(118) : Me.l218 = funTAG(218) : Me.l318 = funTAG(318) : Me.l418 = funTAG(418) : Me.l518 = funTAG(518) : Me.l618 = funTAG(618)
        Me.l119 = funTAG(119) : Me.l219 = funTAG(219) : Me.l319 = funTAG(319) : Me.l419 = funTAG(419) : Me.l519 = funTAG(519) : Me.l619 = funTAG(619)
        Me.l120 = funTAG(120) : Me.l220 = funTAG(220) : Me.l320 = funTAG(320) : Me.l420 = funTAG(420) : Me.l520 = funTAG(520) : Me.l620 = funTAG(620)
        Me.l121 = funTAG(121) : Me.l221 = funTAG(221) : Me.l321 = funTAG(321) : Me.l421 = funTAG(421) : Me.l521 = funTAG(521) : Me.l621 = funTAG(621)
        Me.l122 = funTAG(122) : Me.l222 = funTAG(222) : Me.l322 = funTAG(322) : Me.l422 = funTAG(422) : Me.l522 = funTAG(522) : Me.l622 = funTAG(622)
        Me.l123 = funTAG(123) : Me.l223 = funTAG(223) : Me.l323 = funTAG(323) : Me.l423 = funTAG(423) : Me.l523 = funTAG(523) : Me.l623 = funTAG(623)
        Me.l124 = funTAG(124) : Me.l224 = funTAG(224) : Me.l324 = funTAG(324) : Me.l424 = funTAG(424) : Me.l524 = funTAG(524) : Me.l624 = funTAG(624)
        Me.l125 = funTAG(125) : Me.l225 = funTAG(225) : Me.l325 = funTAG(325) : Me.l425 = funTAG(425) : Me.l525 = funTAG(525) : Me.l625 = funTAG(625)
        Me.l126 = funTAG(126) : Me.l226 = funTAG(226) : Me.l326 = funTAG(326) : Me.l426 = funTAG(426) : Me.l526 = funTAG(526) : Me.l626 = funTAG(626)
        Me.l127 = funTAG(127) : Me.l227 = funTAG(227) : Me.l327 = funTAG(327) : Me.l427 = funTAG(427) : Me.l527 = funTAG(527) : Me.l627 = funTAG(627)
        Me.l128 = funTAG(128) : Me.l228 = funTAG(228) : Me.l328 = funTAG(328) : Me.l428 = funTAG(428) : Me.l528 = funTAG(528) : Me.l628 = funTAG(628)
        Me.l129 = funTAG(129) : Me.l229 = funTAG(229) : Me.l329 = funTAG(329) : Me.l429 = funTAG(429) : Me.l529 = funTAG(529) : Me.l629 = funTAG(629)
        Me.l130 = funTAG(130) : Me.l230 = funTAG(230) : Me.l330 = funTAG(330) : Me.l430 = funTAG(430) : Me.l530 = funTAG(530) : Me.l630 = funTAG(630)
        Me.l131 = funTAG(131) : Me.l231 = funTAG(231) : Me.l331 = funTAG(331) : Me.l431 = funTAG(431) : Me.l531 = funTAG(531) : Me.l631 = funTAG(631)
        Me.l132 = funTAG(132) : Me.l232 = funTAG(232) : Me.l332 = funTAG(332) : Me.l432 = funTAG(432) : Me.l532 = funTAG(532) : Me.l632 = funTAG(632)
        Me.l133 = funTAG(133) : Me.l233 = funTAG(233) : Me.l333 = funTAG(333) : Me.l433 = funTAG(433) : Me.l533 = funTAG(533) : Me.l633 = funTAG(633)
        Me.l134 = funTAG(134) : Me.l234 = funTAG(234) : Me.l334 = funTAG(334) : Me.l434 = funTAG(434) : Me.l534 = funTAG(534) : Me.l634 = funTAG(634)
        Me.l135 = funTAG(135) : Me.l235 = funTAG(235) : Me.l335 = funTAG(335) : Me.l435 = funTAG(435) : Me.l535 = funTAG(535) : Me.l635 = funTAG(635)
        Me.l136 = funTAG(136) : Me.l236 = funTAG(236) : Me.l336 = funTAG(336) : Me.l436 = funTAG(436) : Me.l536 = funTAG(536) : Me.l636 = funTAG(636)
        Me.l137 = funTAG(137) : Me.l237 = funTAG(237) : Me.l337 = funTAG(337) : Me.l437 = funTAG(437) : Me.l537 = funTAG(537) : Me.l637 = funTAG(637)
        '
        'LineShape1 … LineShape12 (Raster)
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Silver : Me.LineShape1.Name = "LineShape1" : Me.LineShape1.X1 = 100 : Me.LineShape1.X2 = 100 : Me.LineShape1.Y1 = 168 : Me.LineShape1.Y2 = 932
        Me.LineShape2.BorderColor = System.Drawing.Color.Silver : Me.LineShape2.Name = "LineShape2" : Me.LineShape2.X1 = 340 : Me.LineShape2.X2 = 340 : Me.LineShape2.Y1 = 168 : Me.LineShape2.Y2 = 932
        Me.LineShape3.BorderColor = System.Drawing.Color.Silver : Me.LineShape3.Name = "LineShape3" : Me.LineShape3.X1 = 577 : Me.LineShape3.X2 = 577 : Me.LineShape3.Y1 = 168 : Me.LineShape3.Y2 = 932
        Me.LineShape4.BorderColor = System.Drawing.Color.Silver : Me.LineShape4.Name = "LineShape4" : Me.LineShape4.X1 = 807 : Me.LineShape4.X2 = 807 : Me.LineShape4.Y1 = 168 : Me.LineShape4.Y2 = 932
        Me.LineShape5.BorderColor = System.Drawing.Color.Silver : Me.LineShape5.Name = "LineShape5" : Me.LineShape5.X1 = 1039 : Me.LineShape5.X2 = 1039 : Me.LineShape5.Y1 = 168 : Me.LineShape5.Y2 = 932
        Me.LineShape6.BorderColor = System.Drawing.Color.Silver : Me.LineShape6.Name = "LineShape6" : Me.LineShape6.X1 = 1279 : Me.LineShape6.X2 = 1279 : Me.LineShape6.Y1 = 168 : Me.LineShape6.Y2 = 932
        Me.LineShape7.BorderColor = System.Drawing.Color.Silver : Me.LineShape7.Name = "LineShape7" : Me.LineShape7.X1 = 1515 : Me.LineShape7.X2 = 1515 : Me.LineShape7.Y1 = 168 : Me.LineShape7.Y2 = 932
        Me.LineShape8.BorderColor = System.Drawing.Color.Silver : Me.LineShape8.Name = "LineShape8" : Me.LineShape8.X1 = 55 : Me.LineShape8.X2 = 1515 : Me.LineShape8.Y1 = 168 : Me.LineShape8.Y2 = 168
        Me.LineShape9.BorderColor = System.Drawing.Color.Silver : Me.LineShape9.Name = "LineShape9" : Me.LineShape9.X1 = 55 : Me.LineShape9.X2 = 1515 : Me.LineShape9.Y1 = 190 : Me.LineShape9.Y2 = 190
        Me.LineShape10.BorderColor = System.Drawing.Color.Silver : Me.LineShape10.Name = "LineShape10" : Me.LineShape10.X1 = 55 : Me.LineShape10.X2 = 1515 : Me.LineShape10.Y1 = 932 : Me.LineShape10.Y2 = 932
        Me.LineShape11.BorderColor = System.Drawing.Color.Silver : Me.LineShape11.Name = "LineShape11" : Me.LineShape11.X1 = 55 : Me.LineShape11.X2 = 55 : Me.LineShape11.Y1 = 168 : Me.LineShape11.Y2 = 332
        Me.LineShape12.BorderColor = System.Drawing.Color.Silver : Me.LineShape12.Name = "LineShape12" : Me.LineShape12.X1 = 55 : Me.LineShape12.X2 = 100 : Me.LineShape12.Y1 = 332 : Me.LineShape12.Y2 = 332
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2, Me.LineShape3, Me.LineShape4, Me.LineShape5, Me.LineShape6, Me.LineShape7, Me.LineShape8, Me.LineShape9, Me.LineShape10, Me.LineShape11, Me.LineShape12})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1540, 1100)
        Me.ShapeContainer1.TabStop = False
        '
        'PrintDialog1, PrintPreviewDialog1, PrintForm1, TimerStart
        '
        Me.PrintDialog1.UseEXDialog = True
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        Me.PrintForm1.DocumentName = "Urlaubsplan"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPreview
        Me.PrintForm1.PrintFileName = Nothing
        Me.TimerStart.Enabled = True
        Me.TimerStart.Interval = 100
        '
        'frm30400_Urlaubsverwaltung
        '
        ' Ohne Skalierung: subANZEIGEN setzt die Balken in festen Pixeln neben die Tageszellen.
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1540, 1100)
        Me.Controls.Add(Me.butABTL)
        Me.Controls.Add(Me.txtABTL)
        Me.Controls.Add(Me.txtABNR)
        Me.Controls.Add(Me.LBLABTL)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Name = "frm30400_Urlaubsverwaltung"
        Me.Text = "QUISY Time - Urlaubsplanung"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Legt eine Beschriftung direkt auf dem Formular an (Monat, Wochentag, Legende).
    ''' </summary>
    Private Function funLABEL(ByVal strNAME As String, ByVal intX As Integer, ByVal intY As Integer, ByVal intBREITE As Integer, ByVal strTEXT As String) As System.Windows.Forms.Label
        Dim lbl As New System.Windows.Forms.Label
        lbl.Name = strNAME
        lbl.Location = New System.Drawing.Point(intX, intY)
        lbl.Size = New System.Drawing.Size(intBREITE, 20)
        lbl.Text = strTEXT
        lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        If strNAME.StartsWith("lblMONAT") Then lbl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Controls.Add(lbl)
        Return lbl
    End Function

    ''' <summary>
    ''' Legt die Tageszelle l&lt;Spalte&gt;&lt;Zelle&gt; an; Zellen 6/7, 13/14 … sind Samstag/Sonntag, weil Zelle 1
    ''' immer ein Montag ist.
    ''' </summary>
    Private Function funTAG(ByVal intNR As Integer) As System.Windows.Forms.Label
        Dim lbl As New System.Windows.Forms.Label
        Dim intZELLE As Integer = intNR Mod 100
        lbl.Name = "l" & intNR.ToString
        lbl.Location = New System.Drawing.Point(intLINKS(intNR \ 100 - 1), 172 + 20 * intZELLE)
        lbl.Size = New System.Drawing.Size(45, 20)
        lbl.Font = New System.Drawing.Font("Courier New", 8.25!)
        lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        If (intZELLE - 1) Mod 7 >= 5 Then lbl.ForeColor = System.Drawing.Color.Red
        Me.Controls.Add(lbl)
        Return lbl
    End Function
End Class
