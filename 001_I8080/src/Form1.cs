/*
 * Builds and runs a fixed-layout window of labels, read-only boxes, buttons and a channel list,
 * grouped into two panels.
 */
using System.Drawing;
using System.Windows.Forms;

namespace I8080
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            // Labels
            label1 = new Label { Location = new Point(24, 16), Size = new Size(112, 20), Text = "This I-8080 found in" };
            label2 = new Label { Location = new Point(200, 16), Size = new Size(40, 20), Text = "Slot" };
            label3 = new Label { Location = new Point(80, 40), Text = "Channel Value" };
            label4 = new Label { Location = new Point(192, 40), Size = new Size(56, 16), Text = "Overflow" };
            label5 = new Label { Font = new Font("PMingLiU", 10, FontStyle.Bold), ForeColor = SystemColors.HotTrack, Location = new Point(16, 16), Size = new Size(192, 20), Text = "I-8080 Counter/Frequency Module" };
            label6 = new Label { Font = new Font("PMingLiU", 9.75f, FontStyle.Bold | FontStyle.Italic), ForeColor = SystemColors.HotTrack, Location = new Point(16, 8), Size = new Size(288, 16), Text = "Current Channel Mode Value" };
            label7 = new Label { Location = new Point(32, 42), Size = new Size(56, 20), Text = "A0 Mode" };
            label8 = new Label { Location = new Point(32, 74), Size = new Size(56, 20), Text = "B0 Mode" };
            label9 = new Label { Location = new Point(32, 136), Size = new Size(56, 20), Text = "B1 Mode" };
            label10 = new Label { Location = new Point(32, 104), Size = new Size(56, 20), Text = "A1 Mode" };
            label11 = new Label { Location = new Point(184, 72), Size = new Size(56, 20), Text = "B2 Mode" };
            label12 = new Label { Location = new Point(184, 104), Size = new Size(56, 20), Text = "A3 Mode" };
            label13 = new Label { Location = new Point(184, 40), Size = new Size(56, 20), Text = "A2 Mode" };
            label14 = new Label { Location = new Point(184, 136), Size = new Size(56, 20), Text = "B3 Mode" };

            // TextBoxes
            textBox1 = new TextBox { Location = new Point(136, 8), Size = new Size(56, 22), ReadOnly = true, Text = "" };
            textBox2 = new TextBox { Location = new Point(472, 16), Size = new Size(72, 22), ReadOnly = true, Text = "" };
            textBox3 = new TextBox { Location = new Point(472, 48), Size = new Size(72, 22), ReadOnly = true, Text = "" };
            textBox4 = new TextBox { Location = new Point(80, 64), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox5 = new TextBox { Location = new Point(200, 64), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox6 = new TextBox { Location = new Point(80, 96), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox7 = new TextBox { Location = new Point(200, 96), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox8 = new TextBox { Location = new Point(80, 128), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox9 = new TextBox { Location = new Point(200, 128), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox10 = new TextBox { Location = new Point(80, 160), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox11 = new TextBox { Location = new Point(200, 160), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox12 = new TextBox { Location = new Point(200, 224), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox13 = new TextBox { Location = new Point(80, 224), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox14 = new TextBox { Location = new Point(200, 192), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox15 = new TextBox { Location = new Point(80, 192), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox16 = new TextBox { Location = new Point(200, 288), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox17 = new TextBox { Location = new Point(80, 288), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox18 = new TextBox { Location = new Point(200, 256), Size = new Size(40, 22), ReadOnly = true, Text = "" };
            textBox19 = new TextBox { Location = new Point(80, 256), Size = new Size(112, 22), ReadOnly = true, Text = "" };
            textBox20 = new TextBox { Location = new Point(88, 42), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox21 = new TextBox { Location = new Point(88, 74), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox22 = new TextBox { Location = new Point(88, 136), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox23 = new TextBox { Location = new Point(88, 104), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox24 = new TextBox { Location = new Point(240, 72), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox25 = new TextBox { Location = new Point(240, 40), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox26 = new TextBox { Location = new Point(240, 104), Size = new Size(64, 22), ReadOnly = true, Text = "" };
            textBox27 = new TextBox { Location = new Point(240, 136), Size = new Size(64, 22), ReadOnly = true, Text = "" };

            // Buttons
            button1 = new Button { Location = new Point(320, 16), Size = new Size(136, 20), Text = "Read8080XorRegister" };
            button2 = new Button { Location = new Point(320, 48), Size = new Size(136, 20), Text = "Read8080DiXor" };
            button3 = new Button { Location = new Point(8, 64), Text = "ClearA0" };
            button4 = new Button { Location = new Point(8, 96), Text = "ClearB0" };
            button5 = new Button { Location = new Point(8, 160), Text = "ClearB1" };
            button6 = new Button { Location = new Point(8, 128), Text = "ClearA1" };
            button7 = new Button { Location = new Point(8, 192), Text = "ClearA2" };
            button8 = new Button { Location = new Point(8, 224), Text = "ClearB2" };
            button9 = new Button { Location = new Point(8, 256), Text = "ClearA3" };
            button10 = new Button { Location = new Point(8, 288), Text = "ClearB3" };
            button11 = new Button { Location = new Point(16, 328), Size = new Size(104, 24), Text = "Enable Auto Scan" };
            button12 = new Button { Location = new Point(144, 328), Size = new Size(104, 24), Text = "Enable Auto Scan" };
            button13 = new Button { Location = new Point(280, 88), Size = new Size(176, 24), Text = "Set 8080 Channel Mode" };
            button14 = new Button { Location = new Point(280, 136), Size = new Size(160, 24), Text = "Set Frequency Configuration" };
            button15 = new Button { Location = new Point(464, 136), Size = new Size(160, 24), Text = "Read Frequency Configuration" };
            button16 = new Button { Location = new Point(488, 376), Size = new Size(88, 32), Text = "Exit" };

            // ComboBox
            comboBox1 = new ComboBox { Location = new Point(472, 88), Size = new Size(72, 20) };
            comboBox1.Items.Add("A0");
            comboBox1.Items.Add("B0");
            comboBox1.Items.Add("A1");
            comboBox1.Items.Add("B1");
            comboBox1.Items.Add("A2");
            comboBox1.Items.Add("B2");
            comboBox1.Items.Add("A3");
            comboBox1.Items.Add("B3");

            // Panels
            panel1 = new Panel { BackColor = Color.GreenYellow, Location = new Point(0, 40), Size = new Size(256, 376) };
            panel1.Controls.Add(label5);
            panel1.Controls.Add(button11);
            panel1.Controls.Add(label3);
            panel1.Controls.Add(button3);
            panel1.Controls.Add(textBox4);
            panel1.Controls.Add(textBox5);
            panel1.Controls.Add(textBox6);
            panel1.Controls.Add(textBox7);
            panel1.Controls.Add(button4);
            panel1.Controls.Add(textBox8);
            panel1.Controls.Add(button5);
            panel1.Controls.Add(textBox9);
            panel1.Controls.Add(button6);
            panel1.Controls.Add(textBox10);
            panel1.Controls.Add(textBox11);
            panel1.Controls.Add(textBox12);
            panel1.Controls.Add(textBox13);
            panel1.Controls.Add(button7);
            panel1.Controls.Add(textBox14);
            panel1.Controls.Add(button8);
            panel1.Controls.Add(textBox15);
            panel1.Controls.Add(textBox16);
            panel1.Controls.Add(textBox17);
            panel1.Controls.Add(button9);
            panel1.Controls.Add(textBox18);
            panel1.Controls.Add(button10);
            panel1.Controls.Add(textBox19);
            panel1.Controls.Add(label4);
            panel1.Controls.Add(button12);

            panel2 = new Panel { BackColor = Color.Plum, Location = new Point(280, 184), Size = new Size(344, 184) };
            panel2.Controls.Add(textBox20);
            panel2.Controls.Add(label7);
            panel2.Controls.Add(label6);
            panel2.Controls.Add(textBox21);
            panel2.Controls.Add(label8);
            panel2.Controls.Add(textBox22);
            panel2.Controls.Add(label9);
            panel2.Controls.Add(textBox23);
            panel2.Controls.Add(label10);
            panel2.Controls.Add(textBox24);
            panel2.Controls.Add(label11);
            panel2.Controls.Add(textBox25);
            panel2.Controls.Add(label12);
            panel2.Controls.Add(label13);
            panel2.Controls.Add(textBox26);
            panel2.Controls.Add(label14);
            panel2.Controls.Add(textBox27);

            // Form
            BackColor = Color.DeepSkyBlue;
            Controls.Add(button16);
            Controls.Add(panel2);
            Controls.Add(comboBox1);
            Controls.Add(button13);
            Controls.Add(panel1);
            Controls.Add(textBox2);
            Controls.Add(button1);
            Controls.Add(label2);
            Controls.Add(textBox1);
            Controls.Add(label1);
            Controls.Add(button2);
            Controls.Add(textBox3);
            Controls.Add(button14);
            Controls.Add(button15);
            Text = "I-8080 Demo for Wincon-8000";
        }

        static void Main()
        {
            // Blocks on the message loop until this form closes.
            Application.Run(new Form1());
        }
    }
}
