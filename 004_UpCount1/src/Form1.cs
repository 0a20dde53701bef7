/*
 * Builds one Windows Forms window out of labels, text boxes and buttons, and runs it as the
 * application's main form. The constructor calls InitializeComponent. That method creates every
 * control field, sets each control's position, size, text and read-only flag, adds them all to the
 * form's Controls collection and sets the window title. Main passes a new instance to
 * Application.Run, which shows the window and keeps its message loop going until it closes. The
 * form keeps no state apart from these control fields, which are set once during construction.
 */
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace UpCount1
{
	/// <summary>
	/// The window class. Its only state is the control fields below, and each of them is assigned
	/// and placed inside InitializeComponent.
	/// </summary>
	public class Form1 : System.Windows.Forms.Form
	{
        private Label label1;
        /// <summary>
        /// textBoxSlot is read-only and starts empty, so the user cannot type into it and only code
        /// can change what it shows.
        /// </summary>
        private TextBox textBoxSlot;
        private Label label2;
        /// <summary>
        /// buttonSetMode and buttonReadMode share the row at y=64 with textBoxMode, which sits
        /// between them.
        /// </summary>
        private Button buttonSetMode;
        /// <summary>
        /// textBoxMode is the one text box not marked read-only, so it is the form's only place for
        /// user input.
        /// </summary>
        private TextBox textBoxMode;
        private Button buttonClrA0;
        private Button buttonClrB3;
        private Button buttonReadMode;
        private Label label3;
        /// <summary>
        /// The eight textBoxModeXn boxes form a read-only column at x=520, and each has a caption
        /// label at x=472.
        /// </summary>
        private TextBox textBoxModeA0;
        private Label label4;
        private TextBox textBoxModeB0;
        private Label label5;
        private TextBox textBoxModeA1;
        private TextBox textBoxModeB1;
        private Label label6;
        private TextBox textBoxModeA2;
        private Label label7;
        private Label label8;
        private TextBox textBoxModeB2;
        private TextBox textBoxModeA3;
        private Label label9;
        private TextBox textBoxModeB3;
        private Label label10;
        /// <summary>
        /// buttonAutoRead and buttonRead continue the left-hand button column below the two clear
        /// buttons.
        /// </summary>
        private Button buttonAutoRead;
        private Button buttonRead;
        private Label label11;
        /// <summary>
        /// textBoxA0, textBoxOverA0, textBoxB3 and textBoxOverB3 are read-only value boxes stacked
        /// in one column at x=288.
        /// </summary>
        private TextBox textBoxA0;
        private TextBox textBoxOverA0;
        private Label label12;
        private TextBox textBoxOverB3;
        private TextBox textBoxB3;
        private Label label13;
        private Label label14;
        private Button buttonReadXor;
        /// <summary>
        /// textBoxXor and textBoxDiXor are read-only boxes, each placed right after its own read
        /// button on the bottom row.
        /// </summary>
        private TextBox textBoxXor;
        private Button buttonReadDiXor;
        private TextBox textBoxDiXor;

		/// <summary>
		/// The constructor only builds the controls, so every control field holds an instance once
		/// it returns.
		/// </summary>
		public Form1() => InitializeComponent();

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose( bool disposing )
		{
            // The form has no components container, so there is nothing extra to release here, and
            // base.Dispose disposes the child controls held in Controls.
            base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
        ///	<summary>
        ///	Required method for Designer support - do not modify
        ///	the contents of this method with the code editor.
        ///	</summary>
        private void InitializeComponent ()
        {
            // Every control is constructed before any property is set, so later property blocks
            // and the Controls.Add calls never meet an unassigned field.
            this.label1 = new System.Windows.Forms.Label();
            this.textBoxSlot = new System.Windows.Forms.TextBox();
            this.label2 = new System.Windows.Forms.Label();
            this.buttonSetMode = new System.Windows.Forms.Button();
            this.textBoxMode = new System.Windows.Forms.TextBox();
            this.buttonClrA0 = new System.Windows.Forms.Button();
            this.buttonClrB3 = new System.Windows.Forms.Button();
            this.buttonReadMode = new System.Windows.Forms.Button();
            this.label3 = new System.Windows.Forms.Label();
            this.textBoxModeA0 = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.textBoxModeB0 = new System.Windows.Forms.TextBox();
            this.label5 = new System.Windows.Forms.Label();
            this.textBoxModeA1 = new System.Windows.Forms.TextBox();
            this.textBoxModeB1 = new System.Windows.Forms.TextBox();
            this.label6 = new System.Windows.Forms.Label();
            this.textBoxModeA2 = new System.Windows.Forms.TextBox();
            this.label7 = new System.Windows.Forms.Label();
            this.label8 = new System.Windows.Forms.Label();
            this.textBoxModeB2 = new System.Windows.Forms.TextBox();
            this.textBoxModeA3 = new System.Windows.Forms.TextBox();
            this.label9 = new System.Windows.Forms.Label();
            this.textBoxModeB3 = new System.Windows.Forms.TextBox();
            this.label10 = new System.Windows.Forms.Label();
            this.buttonAutoRead = new System.Windows.Forms.Button();
            this.buttonRead = new System.Windows.Forms.Button();
            this.label11 = new System.Windows.Forms.Label();
            this.textBoxA0 = new System.Windows.Forms.TextBox();
            this.textBoxOverA0 = new System.Windows.Forms.TextBox();
            this.label12 = new System.Windows.Forms.Label();
            this.textBoxOverB3 = new System.Windows.Forms.TextBox();
            this.textBoxB3 = new System.Windows.Forms.TextBox();
            this.label13 = new System.Windows.Forms.Label();
            this.label14 = new System.Windows.Forms.Label();
            this.buttonReadXor = new System.Windows.Forms.Button();
            this.textBoxXor = new System.Windows.Forms.TextBox();
            this.buttonReadDiXor = new System.Windows.Forms.Button();
            this.textBoxDiXor = new System.Windows.Forms.TextBox();
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(32, 16);
            // label1 starts at x=32 and is 160 wide, so it ends at x=192, exactly where
            // textBoxSlot begins; the caption and the box touch with no gap.
            this.label1.Size = new System.Drawing.Size(160, 16);
            this.label1.Text = "This I-8080 module found in";
            // 
            // textBoxSlot
            // 
            this.textBoxSlot.Location = new System.Drawing.Point(192, 8);
            // Because it is read-only and its Text starts as "", the slot box stays blank until
            // code writes to it.
            this.textBoxSlot.ReadOnly = true;
            this.textBoxSlot.Size = new System.Drawing.Size(48, 22);
            this.textBoxSlot.Text = "";
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(256, 16);
            // label2 starts at x=256, which leaves a 16 px gap after textBoxSlot, since that box
            // covers x=192 to 240.
            this.label2.Size = new System.Drawing.Size(40, 20);
            this.label2.Text = "Slot";
            // 
            // buttonSetMode
            // 
            this.buttonSetMode.Location = new System.Drawing.Point(32, 64);
            // Buttons in the left column all use x=32 and a 136×24 size, and their rows start at
            // y=64, 112, 184, 232 and 312.
            this.buttonSetMode.Size = new System.Drawing.Size(136, 24);
            this.buttonSetMode.Text = "Set8080ChannelMode";
            // 
            // textBoxMode
            // 
            this.textBoxMode.Location = new System.Drawing.Point(184, 64);
            // textBoxMode covers x=184 to 240, which fits between buttonSetMode (ending at 168)
            // and buttonReadMode (starting at 304).
            this.textBoxMode.Size = new System.Drawing.Size(56, 22);
            // The box is prefilled with the text "03", and because it is editable the user can
            // replace it.
            this.textBoxMode.Text = "03";
            // 
            // buttonClrA0
            // 
            this.buttonClrA0.Location = new System.Drawing.Point(32, 112);
            this.buttonClrA0.Size = new System.Drawing.Size(136, 24);
            this.buttonClrA0.Text = "Clear Counter A0";
            // 
            // buttonClrB3
            // 
            this.buttonClrB3.Location = new System.Drawing.Point(184, 112);
            // buttonClrB3 shares the row at y=112 with buttonClrA0, which ends at x=168, so the
            // two are 16 px apart.
            this.buttonClrB3.Size = new System.Drawing.Size(136, 24);
            this.buttonClrB3.Text = "Clear Counter B3";
            // 
            // buttonReadMode
            // 
            this.buttonReadMode.Location = new System.Drawing.Point(304, 64);
            this.buttonReadMode.Size = new System.Drawing.Size(136, 24);
            this.buttonReadMode.Text = "Read8080ChannelMode";
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(472, 24);
            // Each caption sits 8 px lower than its box (label3 at y=24, textBoxModeA0 at y=16),
            // which brings the caption text level with the 22 px tall box.
            this.label3.Size = new System.Drawing.Size(48, 20);
            this.label3.Text = "CH A0";
            // 
            // textBoxModeA0
            // 
            this.textBoxModeA0.Location = new System.Drawing.Point(520, 16);
            this.textBoxModeA0.ReadOnly = true;
            // The mode boxes are 64 wide, so the column covers x=520 to 584, inside the 600 px
            // client width; their rows step 32 px from y=16 down to y=240.
            this.textBoxModeA0.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeA0.Text = "";
            // 
            // label4
            // 
            this.label4.Location = new System.Drawing.Point(472, 56);
            this.label4.Size = new System.Drawing.Size(48, 20);
            this.label4.Text = "CH B0";
            // 
            // textBoxModeB0
            // 
            this.textBoxModeB0.Location = new System.Drawing.Point(520, 48);
            this.textBoxModeB0.ReadOnly = true;
            this.textBoxModeB0.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeB0.Text = "";
            // 
            // label5
            // 
            this.label5.Location = new System.Drawing.Point(472, 88);
            this.label5.Size = new System.Drawing.Size(48, 20);
            this.label5.Text = "CH A1";
            // 
            // textBoxModeA1
            // 
            this.textBoxModeA1.Location = new System.Drawing.Point(520, 80);
            this.textBoxModeA1.ReadOnly = true;
            this.textBoxModeA1.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeA1.Text = "";
            // 
            // textBoxModeB1
            // 
            this.textBoxModeB1.Location = new System.Drawing.Point(520, 112);
            // textBoxModeB1 at y=112 keeps the 32 px step after textBoxModeA1 at y=80.
            this.textBoxModeB1.ReadOnly = true;
            this.textBoxModeB1.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeB1.Text = "";
            // 
            // label6
            // 
            this.label6.Location = new System.Drawing.Point(472, 120);
            this.label6.Size = new System.Drawing.Size(48, 20);
            this.label6.Text = "CH B1";
            // 
            // textBoxModeA2
            // 
            this.textBoxModeA2.Location = new System.Drawing.Point(520, 144);
            this.textBoxModeA2.ReadOnly = true;
            this.textBoxModeA2.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeA2.Text = "";
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(472, 152);
            this.label7.Size = new System.Drawing.Size(48, 20);
            this.label7.Text = "CH A2";
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(472, 176);
            this.label8.Size = new System.Drawing.Size(48, 20);
            this.label8.Text = "CH B2";
            // 
            // textBoxModeB2
            // 
            this.textBoxModeB2.Location = new System.Drawing.Point(520, 176);
            // textBoxModeB2 is at y=176, and the next box, textBoxModeA3, is at 208, so the 32 px
            // spacing continues to the bottom of the column.
            this.textBoxModeB2.ReadOnly = true;
            this.textBoxModeB2.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeB2.Text = "";
            // 
            // textBoxModeA3
            // 
            this.textBoxModeA3.Location = new System.Drawing.Point(520, 208);
            this.textBoxModeA3.ReadOnly = true;
            this.textBoxModeA3.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeA3.Text = "";
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(472, 208);
            this.label9.Size = new System.Drawing.Size(48, 20);
            this.label9.Text = "CH A3";
            // 
            // textBoxModeB3
            // 
            this.textBoxModeB3.Location = new System.Drawing.Point(520, 240);
            this.textBoxModeB3.ReadOnly = true;
            // textBoxModeB3 is the last mode box; with its 22 px height it ends at y=262.
            this.textBoxModeB3.Size = new System.Drawing.Size(64, 22);
            this.textBoxModeB3.Text = "";
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(472, 240);
            this.label10.Size = new System.Drawing.Size(48, 20);
            this.label10.Text = "CH B3";
            // 
            // buttonAutoRead
            // 
            this.buttonAutoRead.Location = new System.Drawing.Point(32, 184);
            this.buttonAutoRead.Size = new System.Drawing.Size(136, 24);
            // The button caption is fixed text; nothing in this file changes it after setup.
            this.buttonAutoRead.Text = "Enable Auto Read";
            // 
            // buttonRead
            // 
            this.buttonRead.Location = new System.Drawing.Point(32, 232);
            this.buttonRead.Size = new System.Drawing.Size(136, 24);
            this.buttonRead.Text = "Read Counter";
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(184, 160);
            // label11 has no Size set, so it keeps the default Label size, which has to stay
            // narrower than the 104 px between x=184 and textBoxA0 at x=288.
            this.label11.Text = "Counter A0 Value";
            // 
            // textBoxA0
            // 
            this.textBoxA0.Location = new System.Drawing.Point(288, 160);
            this.textBoxA0.ReadOnly = true;
            // The value boxes are 168 wide, covering x=288 to 456, which ends before the mode
            // captions that start at x=472.
            this.textBoxA0.Size = new System.Drawing.Size(168, 22);
            this.textBoxA0.Text = "";
            // 
            // textBoxOverA0
            // 
            this.textBoxOverA0.Location = new System.Drawing.Point(288, 192);
            this.textBoxOverA0.ReadOnly = true;
            this.textBoxOverA0.Size = new System.Drawing.Size(168, 22);
            this.textBoxOverA0.Text = "";
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(184, 192);
            // label12 has no Size either and is placed at x=184 beside textBoxOverA0 on the row at
            // y=192.
            this.label12.Text = "Overflow A0";
            // 
            // textBoxOverB3
            // 
            this.textBoxOverB3.Location = new System.Drawing.Point(288, 264);
            this.textBoxOverB3.ReadOnly = true;
            // The two B3 boxes repeat the A0 pair's layout 72 px lower: 232 and 264 compared with
            // 160 and 192.
            this.textBoxOverB3.Size = new System.Drawing.Size(168, 22);
            this.textBoxOverB3.Text = "";
            // 
            // textBoxB3
            // 
            this.textBoxB3.Location = new System.Drawing.Point(288, 232);
            this.textBoxB3.ReadOnly = true;
            this.textBoxB3.Size = new System.Drawing.Size(168, 22);
            this.textBoxB3.Text = "";
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(176, 232);
            // The B3 captions begin at x=176, 8 px further left than the A0 captions at x=184, and
            // they also keep the default Label size.
            this.label13.Text = "Counter B3 Value";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(176, 264);
            this.label14.Text = "Overflow B3";
            // 
            // buttonReadXor
            // 
            this.buttonReadXor.Location = new System.Drawing.Point(32, 312);
            // The bottom row is at y=312; a 24 px button ends at y=336, which is still inside the
            // 350 px client height.
            this.buttonReadXor.Size = new System.Drawing.Size(136, 24);
            this.buttonReadXor.Text = "Read8080XorRegister";
            // 
            // textBoxXor
            // 
            this.textBoxXor.Location = new System.Drawing.Point(176, 312);
            this.textBoxXor.ReadOnly = true;
            // textBoxXor covers x=176 to 264 and so ends before buttonReadDiXor, which starts at
            // x=296.
            this.textBoxXor.Size = new System.Drawing.Size(88, 22);
            this.textBoxXor.Text = "";
            // 
            // buttonReadDiXor
            // 
            this.buttonReadDiXor.Location = new System.Drawing.Point(296, 312);
            this.buttonReadDiXor.Size = new System.Drawing.Size(136, 24);
            this.buttonReadDiXor.Text = "Read8080DiXor";
            // 
            // textBoxDiXor
            // 
            this.textBoxDiXor.Location = new System.Drawing.Point(440, 312);
            this.textBoxDiXor.ReadOnly = true;
            // textBoxDiXor covers x=440 to 528 and is the widest-reaching control on the bottom
            // row.
            this.textBoxDiXor.Size = new System.Drawing.Size(88, 22);
            this.textBoxDiXor.Text = "";
            // 
            // Form1
            // 
            this.ClientSize = new System.Drawing.Size(600, 350);
            // Every control field is added exactly once. Where controls overlap, the ones added
            // earlier are drawn in front of the ones added later.
            this.Controls.Add(this.textBoxXor);
            this.Controls.Add(this.textBoxA0);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.textBoxModeA0);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.buttonReadMode);
            this.Controls.Add(this.buttonClrA0);
            this.Controls.Add(this.textBoxMode);
            this.Controls.Add(this.buttonSetMode);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.textBoxSlot);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.buttonClrB3);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.textBoxModeB0);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.textBoxModeA1);
            this.Controls.Add(this.textBoxModeB1);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.textBoxModeA2);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.textBoxModeB2);
            this.Controls.Add(this.textBoxModeA3);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.textBoxModeB3);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.buttonAutoRead);
            this.Controls.Add(this.buttonRead);
            this.Controls.Add(this.textBoxOverA0);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.textBoxOverB3);
            this.Controls.Add(this.textBoxB3);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.label14);
            this.Controls.Add(this.buttonReadXor);
            this.Controls.Add(this.buttonReadDiXor);
            this.Controls.Add(this.textBoxDiXor);
            // This sets the title bar text. It is the last step, after all child controls are in
            // place.
            this.Text = "UpCount1 I8080 Demo for Wincon8000";
		}
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		static void Main() => Application.Run(new Form1());
	}
}
