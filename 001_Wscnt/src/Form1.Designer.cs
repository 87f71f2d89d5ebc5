namespace Wscnt
{
    partial class Form1
    {
        private System.ComponentModel.IContainer components = null;

        public string path, path1;
        public int kread, kskp, ncnt, ncnt0, mcnt, mcnt1, ts0;
        public string[] arr, arr1;
        public long nl;
        public int[] nrr = new int[5000001];
        public int[] nrr1 = new int[5000001];
        public string msg_c6 = "The file is over 4 GB and is not read.";

        public Form1()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.CheckBox1 = new System.Windows.Forms.CheckBox();
            this.ListBox1 = new System.Windows.Forms.ListBox();
            this.CheckBox4 = new System.Windows.Forms.CheckBox();
            this.CheckBox5a = new System.Windows.Forms.CheckBox();
            this.CheckBox5b = new System.Windows.Forms.CheckBox();
            this.CheckBox5c = new System.Windows.Forms.CheckBox();
            this.CheckBox6a = new System.Windows.Forms.CheckBox();
            this.CheckBox6b = new System.Windows.Forms.CheckBox();
            this.CheckBox6c = new System.Windows.Forms.CheckBox();
            this.SuspendLayout();
            //
            // CheckBox1
            //
            this.CheckBox1.Location = new System.Drawing.Point(12, 12);
            this.CheckBox1.Name = "CheckBox1";
            this.CheckBox1.Size = new System.Drawing.Size(120, 20);
            this.CheckBox1.Text = "Chunked read";
            //
            // ListBox1
            //
            this.ListBox1.Location = new System.Drawing.Point(12, 40);
            this.ListBox1.Name = "ListBox1";
            this.ListBox1.Size = new System.Drawing.Size(240, 160);
            //
            // CheckBox4
            //
            this.CheckBox4.AllowDrop = true;
            this.CheckBox4.Location = new System.Drawing.Point(140, 12);
            this.CheckBox4.Name = "CheckBox4";
            this.CheckBox4.Size = new System.Drawing.Size(112, 20);
            this.CheckBox4.Text = "Drop";
            this.CheckBox4.DragEnter += new System.Windows.Forms.DragEventHandler(this.CheckBox4_DragEnter);
            //
            // CheckBox5a
            //
            this.CheckBox5a.Location = new System.Drawing.Point(12, 210);
            this.CheckBox5a.Name = "CheckBox5a";
            this.CheckBox5a.Size = new System.Drawing.Size(72, 20);
            this.CheckBox5a.Text = "5a";
            this.CheckBox5a.ThreeState = true;
            this.CheckBox5a.AutoCheck = false;
            this.CheckBox5a.MouseDown += new System.Windows.Forms.MouseEventHandler(this.CheckBox5a_MouseDown);
            //
            // CheckBox5b
            //
            this.CheckBox5b.Location = new System.Drawing.Point(96, 210);
            this.CheckBox5b.Name = "CheckBox5b";
            this.CheckBox5b.Size = new System.Drawing.Size(72, 20);
            this.CheckBox5b.Text = "5b";
            this.CheckBox5b.ThreeState = true;
            this.CheckBox5b.AutoCheck = false;
            this.CheckBox5b.MouseDown += new System.Windows.Forms.MouseEventHandler(this.CheckBox5b_MouseDown);
            //
            // CheckBox5c
            //
            this.CheckBox5c.Location = new System.Drawing.Point(180, 210);
            this.CheckBox5c.Name = "CheckBox5c";
            this.CheckBox5c.Size = new System.Drawing.Size(72, 20);
            this.CheckBox5c.Text = "5c";
            this.CheckBox5c.ThreeState = true;
            this.CheckBox5c.AutoCheck = false;
            this.CheckBox5c.MouseDown += new System.Windows.Forms.MouseEventHandler(this.CheckBox5c_MouseDown);
            //
            // CheckBox6a
            //
            this.CheckBox6a.Location = new System.Drawing.Point(12, 236);
            this.CheckBox6a.Name = "CheckBox6a";
            this.CheckBox6a.Size = new System.Drawing.Size(72, 20);
            this.CheckBox6a.Text = "6a";
            //
            // CheckBox6b
            //
            this.CheckBox6b.Location = new System.Drawing.Point(96, 236);
            this.CheckBox6b.Name = "CheckBox6b";
            this.CheckBox6b.Size = new System.Drawing.Size(72, 20);
            this.CheckBox6b.Text = "6b";
            //
            // CheckBox6c
            //
            this.CheckBox6c.Location = new System.Drawing.Point(180, 236);
            this.CheckBox6c.Name = "CheckBox6c";
            this.CheckBox6c.Size = new System.Drawing.Size(72, 20);
            this.CheckBox6c.Text = "6c";
            //
            // Form1
            //
            this.ClientSize = new System.Drawing.Size(264, 266);
            this.Controls.Add(this.CheckBox1);
            this.Controls.Add(this.ListBox1);
            this.Controls.Add(this.CheckBox4);
            this.Controls.Add(this.CheckBox5a);
            this.Controls.Add(this.CheckBox5b);
            this.Controls.Add(this.CheckBox5c);
            this.Controls.Add(this.CheckBox6a);
            this.Controls.Add(this.CheckBox6b);
            this.Controls.Add(this.CheckBox6c);
            this.Name = "Form1";
            this.Text = "Wscnt";
            this.ResumeLayout(false);
        }

        internal System.Windows.Forms.CheckBox CheckBox1;
        internal System.Windows.Forms.ListBox ListBox1;
        internal System.Windows.Forms.CheckBox CheckBox4;
        internal System.Windows.Forms.CheckBox CheckBox5a;
        internal System.Windows.Forms.CheckBox CheckBox5b;
        internal System.Windows.Forms.CheckBox CheckBox5c;
        internal System.Windows.Forms.CheckBox CheckBox6a;
        internal System.Windows.Forms.CheckBox CheckBox6b;
        internal System.Windows.Forms.CheckBox CheckBox6c;
    }
}
