/*
 * Runs a text editor for data files found under the current working directory. TextBox1 holds the
 * file text. The left-hand button groups load fixed files from the data folder, open or save
 * through dialogs, write backups, and run clipboard and clear actions, while the top box and its
 * button search the text. Hidden text boxes carry state between handlers: TextBox4 keeps the
 * loaded file's path relative to the working directory for the quick-save and backup buttons,
 * checkfile holds the executable check made on load, and unic briefly holds a file-exists result.
 * Every control field is set through a property whose setter attaches its handler, so all wiring
 * happens as InitializeComponent assigns each control.
 */
namespace GTA_DIC_7
{
    using GTA_DIC_7.My;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.IO;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    [DesignerGenerated]
    public class Form2 : Form
    {
        /// <summary>
        /// Owns ContextMenuStrip1, which is created with this container, and is disposed together
        /// with it in Dispose.
        /// </summary>
        private IContainer components;
        [AccessedThroughProperty("OpenFileDialog1")]
        private OpenFileDialog _OpenFileDialog1;
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;
        [AccessedThroughProperty("Button10")]
        private Button _Button10;
        [AccessedThroughProperty("Button9")]
        private Button _Button9;
        [AccessedThroughProperty("Button2")]
        private Button _Button2;
        [AccessedThroughProperty("Button1")]
        private Button _Button1;
        [AccessedThroughProperty("SaveFileDialog1")]
        private SaveFileDialog _SaveFileDialog1;
        [AccessedThroughProperty("Button7")]
        private Button _Button7;
        [AccessedThroughProperty("Button6")]
        private Button _Button6;
        [AccessedThroughProperty("Button8")]
        private Button _Button8;
        [AccessedThroughProperty("GroupBox2")]
        private GroupBox _GroupBox2;
        [AccessedThroughProperty("Button5")]
        private Button _Button5;
        [AccessedThroughProperty("Button4")]
        private Button _Button4;
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;
        [AccessedThroughProperty("Button3")]
        private Button _Button3;
        [AccessedThroughProperty("TextBox2")]
        private TextBox _TextBox2;
        [AccessedThroughProperty("Button17")]
        private Button _Button17;
        [AccessedThroughProperty("TextBox3")]
        private TextBox _TextBox3;
        [AccessedThroughProperty("Button16")]
        private Button _Button16;
        [AccessedThroughProperty("Button15")]
        private Button _Button15;
        [AccessedThroughProperty("TextBox4")]
        private TextBox _TextBox4;
        [AccessedThroughProperty("Button14")]
        private Button _Button14;
        [AccessedThroughProperty("GroupBox3")]
        private GroupBox _GroupBox3;
        [AccessedThroughProperty("Button13")]
        private Button _Button13;
        [AccessedThroughProperty("Label1")]
        private Label _Label1;
        [AccessedThroughProperty("ContextMenuStrip1")]
        private ContextMenuStrip _ContextMenuStrip1;
        [AccessedThroughProperty("Button11")]
        private Button _Button11;
        [AccessedThroughProperty("checkfile")]
        private TextBox _checkfile;
        [AccessedThroughProperty("unic")]
        private TextBox _unic;
        /// <summary>
        /// Each load handler replaces this reader with a new one, reads the whole file and closes
        /// it before returning.
        /// </summary>
        private StreamReader FileReader;

        [DebuggerNonUserCode]
        public Form2()
        {
            // Load is subscribed before the controls exist, but it only fires when the form is
            // first shown, so Form1_Load can rely on checkfile and its TextChanged handler already
            // being in place.
            this.Load += new EventHandler(this.Form1_Load);
            this.InitializeComponent();
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // base.Dispose runs in the finally block, so the form and its child controls are
            // released even if disposing the container throws.
            try
            {
                if (disposing && (this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Creates every control first, then sets their properties between SuspendLayout and
        /// ResumeLayout so layout is computed once at the end. Each assignment goes through the
        /// properties below, whose setters attach the Click and TextChanged handlers as they run.
        /// MaxLength 0 on TextBox1 removes the default length limit so whole data files fit.
        /// TextBox3, TextBox4, checkfile and unic are invisible and serve only as state holders.
        /// Each filter string alternates a description with its pattern.
        /// </summary>
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(Form2));
            this.OpenFileDialog1 = new OpenFileDialog();
            this.GroupBox1 = new GroupBox();
            this.Button10 = new Button();
            this.Button9 = new Button();
            this.Button2 = new Button();
            this.Button1 = new Button();
            this.SaveFileDialog1 = new SaveFileDialog();
            this.Button7 = new Button();
            this.Button6 = new Button();
            this.Button8 = new Button();
            this.GroupBox2 = new GroupBox();
            this.Button5 = new Button();
            this.Button4 = new Button();
            this.TextBox1 = new TextBox();
            this.Button3 = new Button();
            this.TextBox2 = new TextBox();
            this.Button17 = new Button();
            this.TextBox3 = new TextBox();
            this.Button16 = new Button();
            this.Button15 = new Button();
            this.TextBox4 = new TextBox();
            this.Button14 = new Button();
            this.GroupBox3 = new GroupBox();
            this.Button11 = new Button();
            this.Button13 = new Button();
            this.Label1 = new Label();
            this.ContextMenuStrip1 = new ContextMenuStrip(this.components);
            this.checkfile = new TextBox();
            this.unic = new TextBox();
            this.GroupBox1.SuspendLayout();
            this.GroupBox2.SuspendLayout();
            this.GroupBox3.SuspendLayout();
            base.SuspendLayout();
            this.OpenFileDialog1.Filter = "Data Files|*.dat|Config Files|*cfg|IDE Files|*.ide|Ped Files|*.ped|Text Files|*.txt";
            this.OpenFileDialog1.Title = "Load the file that you wish to mod.";
            this.GroupBox1.Controls.Add(this.Button10);
            this.GroupBox1.Controls.Add(this.Button9);
            this.GroupBox1.Controls.Add(this.Button2);
            this.GroupBox1.Controls.Add(this.Button1);
            this.GroupBox1.Location = new Point(5, 4);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new Size(102, 165);
            this.GroupBox1.TabIndex = 24;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Laden/Sparen";
            this.Button10.Location = new Point(10, 85);
            this.Button10.Name = "Button10";
            this.Button10.Size = new Size(75, 27);
            this.Button10.TabIndex = 6;
            this.Button10.Text = "Backup";
            this.Button10.UseVisualStyleBackColor = true;
            this.Button9.Location = new Point(10, 118);
            this.Button9.Name = "Button9";
            this.Button9.Size = new Size(75, 35);
            this.Button9.TabIndex = 5;
            this.Button9.Text = "Sapren Strom";
            this.Button9.UseVisualStyleBackColor = true;
            this.Button2.Location = new Point(10, 52);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(75, 27);
            this.Button2.TabIndex = 4;
            this.Button2.Text = "Sparen";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button1.Location = new Point(10, 19);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(75, 27);
            this.Button1.TabIndex = 3;
            this.Button1.Text = "Laden";
            this.Button1.UseVisualStyleBackColor = true;
            this.SaveFileDialog1.Filter = "Data Files|*.dat|Config Files|*.cfg|IDE Files|*.ide|Ped Files|*.ped|Text Files|*.txt";
            this.SaveFileDialog1.Title = "Save your current file.";
            this.Button7.Location = new Point(10, 103);
            this.Button7.Name = "Button7";
            this.Button7.Size = new Size(75, 27);
            this.Button7.TabIndex = 3;
            this.Button7.Text = "Handling";
            this.Button7.UseVisualStyleBackColor = true;
            this.Button6.Location = new Point(10, 70);
            this.Button6.Name = "Button6";
            this.Button6.Size = new Size(75, 27);
            this.Button6.TabIndex = 2;
            this.Button6.Text = "CarMods";
            this.Button6.UseVisualStyleBackColor = true;
            this.Button8.Location = new Point(10, 136);
            this.Button8.Name = "Button8";
            this.Button8.Size = new Size(75, 27);
            this.Button8.TabIndex = 4;
            this.Button8.Text = "Vehicles";
            this.Button8.UseVisualStyleBackColor = true;
            this.GroupBox2.Controls.Add(this.Button8);
            this.GroupBox2.Controls.Add(this.Button7);
            this.GroupBox2.Controls.Add(this.Button6);
            this.GroupBox2.Controls.Add(this.Button5);
            this.GroupBox2.Controls.Add(this.Button4);
            this.GroupBox2.Location = new Point(5, 175);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new Size(102, 202);
            this.GroupBox2.TabIndex = 25;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "Wählen Sie Datei";
            this.Button5.Location = new Point(10, 37);
            this.Button5.Name = "Button5";
            this.Button5.Size = new Size(75, 27);
            this.Button5.TabIndex = 1;
            this.Button5.Text = "CarCols";
            this.Button5.UseVisualStyleBackColor = true;
            this.Button4.Location = new Point(10, 169);
            this.Button4.Name = "Button4";
            this.Button4.Size = new Size(75, 27);
            this.Button4.TabIndex = 0;
            this.Button4.Text = "Weapon";
            this.Button4.UseVisualStyleBackColor = true;
            this.TextBox1.Location = new Point(113, 27);
            this.TextBox1.MaxLength = 0;
            this.TextBox1.Multiline = true;
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.ScrollBars = ScrollBars.Both;
            this.TextBox1.Size = new Size(849, 588);
            this.TextBox1.TabIndex = 21;
            this.TextBox1.WordWrap = false;
            this.Button3.Location = new Point(869, 2);
            this.Button3.Name = "Button3";
            this.Button3.Size = new Size(93, 22);
            this.Button3.TabIndex = 22;
            this.Button3.Text = "Suche";
            this.Button3.UseVisualStyleBackColor = true;
            this.TextBox2.Location = new Point(113, 4);
            this.TextBox2.Name = "TextBox2";
            this.TextBox2.Size = new Size(750, 20);
            this.TextBox2.TabIndex = 23;
            this.TextBox2.WordWrap = false;
            this.Button17.Location = new Point(11, 183);
            this.Button17.Name = "Button17";
            this.Button17.Size = new Size(75, 27);
            this.Button17.TabIndex = 6;
            this.Button17.Text = "Ausfahrt";
            this.Button17.UseVisualStyleBackColor = true;
            this.TextBox3.Location = new Point(113, 30);
            this.TextBox3.Name = "TextBox3";
            this.TextBox3.Size = new Size(166, 20);
            this.TextBox3.TabIndex = 26;
            this.TextBox3.Visible = false;
            this.Button16.Location = new Point(11, 150);
            this.Button16.Name = "Button16";
            this.Button16.Size = new Size(75, 27);
            this.Button16.TabIndex = 5;
            this.Button16.Text = "Über";
            this.Button16.UseVisualStyleBackColor = true;
            this.Button15.Location = new Point(11, 85);
            this.Button15.Name = "Button15";
            this.Button15.Size = new Size(75, 27);
            this.Button15.TabIndex = 4;
            this.Button15.Text = "Schnitt";
            this.Button15.UseVisualStyleBackColor = true;
            this.TextBox4.Location = new Point(113, 56);
            this.TextBox4.Name = "TextBox4";
            this.TextBox4.Size = new Size(170, 20);
            this.TextBox4.TabIndex = 27;
            this.TextBox4.Visible = false;
            this.Button14.Location = new Point(11, 52);
            this.Button14.Name = "Button14";
            this.Button14.Size = new Size(75, 27);
            this.Button14.TabIndex = 3;
            this.Button14.Text = "Kopieren";
            this.Button14.UseVisualStyleBackColor = true;
            this.GroupBox3.Controls.Add(this.Button11);
            this.GroupBox3.Controls.Add(this.Button17);
            this.GroupBox3.Controls.Add(this.Button16);
            this.GroupBox3.Controls.Add(this.Button15);
            this.GroupBox3.Controls.Add(this.Button14);
            this.GroupBox3.Controls.Add(this.Button13);
            this.GroupBox3.Location = new Point(8, 383);
            this.GroupBox3.Name = "GroupBox3";
            this.GroupBox3.Size = new Size(102, 216);
            this.GroupBox3.TabIndex = 28;
            this.GroupBox3.TabStop = false;
            this.GroupBox3.Text = "Steuerung";
            this.Button11.Location = new Point(11, 118);
            this.Button11.Name = "Button11";
            this.Button11.Size = new Size(75, 27);
            this.Button11.TabIndex = 7;
            this.Button11.Text = "Alle löschen";
            this.Button11.UseVisualStyleBackColor = true;
            this.Button13.Location = new Point(11, 19);
            this.Button13.Name = "Button13";
            this.Button13.Size = new Size(75, 27);
            this.Button13.TabIndex = 2;
            this.Button13.Text = "Fügen";
            this.Button13.UseVisualStyleBackColor = true;
            this.Label1.AutoSize = true;
            this.Label1.Location = new Point(12, 602);
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(98, 13);
            this.Label1.TabIndex = 29;
            this.Label1.Text = "Copyright 2012 Example Author";
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new Size(61, 4);
            this.checkfile.Location = new Point(233, 130);
            this.checkfile.Name = "checkfile";
            this.checkfile.Size = new Size(79, 20);
            this.checkfile.TabIndex = 30;
            this.checkfile.Visible = false;
            this.unic.Location = new Point(389, 297);
            this.unic.Name = "unic";
            this.unic.Size = new Size(155, 20);
            this.unic.TabIndex = 31;
            this.unic.Visible = false;
            this.unic.WordWrap = false;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(968, 624);
            base.Controls.Add(this.unic);
            base.Controls.Add(this.checkfile);
            base.Controls.Add(this.GroupBox1);
            base.Controls.Add(this.GroupBox2);
            base.Controls.Add(this.TextBox2);
            base.Controls.Add(this.TextBox3);
            base.Controls.Add(this.TextBox1);
            base.Controls.Add(this.TextBox4);
            base.Controls.Add(this.Button3);
            base.Controls.Add(this.GroupBox3);
            base.Controls.Add(this.Label1);
            base.Icon = (Icon) resources.GetObject("$this.Icon");
            base.Name = "Form2";
            this.Text = "Datei 2";
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox3.ResumeLayout(false);
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        /// <summary>
        /// This is a plain wrapper; no event is attached to the dialog, so replacing it needs no
        /// rewiring.
        /// </summary>
        internal virtual OpenFileDialog OpenFileDialog1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._OpenFileDialog1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._OpenFileDialog1 = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._GroupBox1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._GroupBox1 = value;
            }
        }

        /// <summary>
        /// The setter moves the Click subscription to the new button: it detaches Button10_Click
        /// from the old instance, stores the new one and attaches the handler again. Removal works
        /// because a freshly created delegate for the same method and target compares equal to the
        /// one added earlier. Synchronized locks the form instance during the swap, and assigning
        /// null only unhooks the old button.
        /// </summary>
        internal virtual Button Button10
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button10;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.Button10_Click);
                if (this._Button10 != null)
                {
                    this._Button10.Click -= handler;
                }
                this._Button10 = value;
                if (this._Button10 != null)
                {
                    this._Button10.Click += handler;
                }
            }
        }

        /// <summary>
        /// Binds the quick-save handler Button9_Click using the same detach-then-attach swap.
        /// </summary>
        internal virtual Button Button9
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button9;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.Button9_Click);
                if (this._Button9 != null)
                {
                    this._Button9.Click -= handler;
                }
                this._Button9 = value;
                if (this._Button9 != null)
                {
                    this._Button9.Click += handler;
                }
            }
        }

        /// <summary>
        /// Binds Button2_Click, the save through the dialog, with the same swap.
        /// </summary>
        internal virtual Button Button2
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button2;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.Button2_Click);
                if (this._Button2 != null)
                {
                    this._Button2.Click -= handler;
                }
                this._Button2 = value;
                if (this._Button2 != null)
                {
                    this._Button2.Click += handler;
                }
            }
        }

        internal virtual Button Button1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // The Laden button is bound to Button1_Click_1. The setter logic is the same as
                // for the other buttons.
                EventHandler handler = new EventHandler(this.Button1_Click_1);
                if (this._Button1 != null)
                {
                    this._Button1.Click -= handler;
                }
                this._Button1 = value;
                if (this._Button1 != null)
                {
                    this._Button1.Click += handler;
                }
            }
        }

        internal virtual SaveFileDialog SaveFileDialog1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._SaveFileDialog1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._SaveFileDialog1 = value;
            }
        }

        internal virtual Button Button7
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button7;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the loader for the handling file.
                EventHandler handler = new EventHandler(this.Button7_Click);
                if (this._Button7 != null)
                {
                    this._Button7.Click -= handler;
                }
                this._Button7 = value;
                if (this._Button7 != null)
                {
                    this._Button7.Click += handler;
                }
            }
        }

        internal virtual Button Button6
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button6;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the loader for the car mods file.
                EventHandler handler = new EventHandler(this.Button6_Click);
                if (this._Button6 != null)
                {
                    this._Button6.Click -= handler;
                }
                this._Button6 = value;
                if (this._Button6 != null)
                {
                    this._Button6.Click += handler;
                }
            }
        }

        internal virtual Button Button8
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button8;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the loader for the vehicles file.
                EventHandler handler = new EventHandler(this.Button8_Click);
                if (this._Button8 != null)
                {
                    this._Button8.Click -= handler;
                }
                this._Button8 = value;
                if (this._Button8 != null)
                {
                    this._Button8.Click += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox2
        {
            [DebuggerNonUserCode]
            get
            {
                return this._GroupBox2;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._GroupBox2 = value;
            }
        }

        internal virtual Button Button5
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button5;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the loader for the car colours file.
                EventHandler handler = new EventHandler(this.Button5_Click);
                if (this._Button5 != null)
                {
                    this._Button5.Click -= handler;
                }
                this._Button5 = value;
                if (this._Button5 != null)
                {
                    this._Button5.Click += handler;
                }
            }
        }

        internal virtual Button Button4
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button4;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the loader for the weapon file.
                EventHandler handler = new EventHandler(this.Button4_Click);
                if (this._Button4 != null)
                {
                    this._Button4.Click -= handler;
                }
                this._Button4 = value;
                if (this._Button4 != null)
                {
                    this._Button4.Click += handler;
                }
            }
        }

        /// <summary>
        /// No event is attached here; every handler reads and writes TextBox1.Text directly.
        /// </summary>
        internal virtual TextBox TextBox1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TextBox1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._TextBox1 = value;
            }
        }

        internal virtual Button Button3
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button3;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the search button to Button3_Click.
                EventHandler handler = new EventHandler(this.Button3_Click);
                if (this._Button3 != null)
                {
                    this._Button3.Click -= handler;
                }
                this._Button3 = value;
                if (this._Button3 != null)
                {
                    this._Button3.Click += handler;
                }
            }
        }

        internal virtual TextBox TextBox2
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TextBox2;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._TextBox2 = value;
            }
        }

        internal virtual Button Button17
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button17;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds Button17_Click, which hides the form.
                EventHandler handler = new EventHandler(this.Button17_Click);
                if (this._Button17 != null)
                {
                    this._Button17.Click -= handler;
                }
                this._Button17 = value;
                if (this._Button17 != null)
                {
                    this._Button17.Click += handler;
                }
            }
        }

        internal virtual TextBox TextBox3
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TextBox3;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._TextBox3 = value;
            }
        }

        internal virtual Button Button16
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button16;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds Button16_Click, which shows Form4.
                EventHandler handler = new EventHandler(this.Button16_Click);
                if (this._Button16 != null)
                {
                    this._Button16.Click -= handler;
                }
                this._Button16 = value;
                if (this._Button16 != null)
                {
                    this._Button16.Click += handler;
                }
            }
        }

        internal virtual Button Button15
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button15;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the cut action.
                EventHandler handler = new EventHandler(this.Button15_Click);
                if (this._Button15 != null)
                {
                    this._Button15.Click -= handler;
                }
                this._Button15 = value;
                if (this._Button15 != null)
                {
                    this._Button15.Click += handler;
                }
            }
        }

        internal virtual TextBox TextBox4
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TextBox4;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // TextBox4 is the hidden holder of the current file path. Its property needs no
                // handler because only code writes to it.
                this._TextBox4 = value;
            }
        }

        internal virtual Button Button14
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button14;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the copy action.
                EventHandler handler = new EventHandler(this.Button14_Click);
                if (this._Button14 != null)
                {
                    this._Button14.Click -= handler;
                }
                this._Button14 = value;
                if (this._Button14 != null)
                {
                    this._Button14.Click += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox3
        {
            [DebuggerNonUserCode]
            get
            {
                return this._GroupBox3;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._GroupBox3 = value;
            }
        }

        internal virtual Button Button13
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button13;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // Binds the paste action.
                EventHandler handler = new EventHandler(this.Button13_Click);
                if (this._Button13 != null)
                {
                    this._Button13.Click -= handler;
                }
                this._Button13 = value;
                if (this._Button13 != null)
                {
                    this._Button13.Click += handler;
                }
            }
        }

        internal virtual Label Label1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label1 = value;
            }
        }

        internal virtual ContextMenuStrip ContextMenuStrip1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._ContextMenuStrip1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._ContextMenuStrip1 = value;
            }
        }

        internal virtual Button Button11
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Button11;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // The Alle löschen button is bound to Button11_Click_1, which clears the editor.
                EventHandler handler = new EventHandler(this.Button11_Click_1);
                if (this._Button11 != null)
                {
                    this._Button11.Click -= handler;
                }
                this._Button11 = value;
                if (this._Button11 != null)
                {
                    this._Button11.Click += handler;
                }
            }
        }

        internal virtual TextBox checkfile
        {
            [DebuggerNonUserCode]
            get
            {
                return this._checkfile;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // This setter subscribes TextChanged rather than Click. InitializeComponent
                // assigns this property before Form1_Load writes the check result, so the handler
                // is already listening when that write happens.
                EventHandler handler = new EventHandler(this.checkfile_TextChanged);
                if (this._checkfile != null)
                {
                    this._checkfile.TextChanged -= handler;
                }
                this._checkfile = value;
                if (this._checkfile != null)
                {
                    this._checkfile.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox unic
        {
            [DebuggerNonUserCode]
            get
            {
                return this._unic;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                // unic is a hidden scratch box with no handler. The loaders only park a "True" or
                // "False" string in it.
                this._unic = value;
            }
        }

        /// <summary>
        /// Returns the zero-based index of the first match in TextBox1 at or after startPosition,
        /// or -1 if there is none. When highlightText is set, it also selects the match. With
        /// endPosition below 1 the search runs to the end of the text; otherwise endPosition is
        /// passed as the count argument of IndexOf, that is, the number of characters to scan from
        /// startPosition. Example: the text "Alpha beta" with needle "BETA", start 0, end 0 and
        /// matchCase false lowercases both sides, finds index 6 and selects characters 6 through 9.
        /// </summary>
        public int SearchText(string textToFind, int startPosition = 0, int endPosition = 0, bool highlightText = true, bool matchCase = false)
        {
            int index;
            // This branch covers the default of 0. The count becomes Length - startPosition, so
            // for a 10-character text and a start of 3 the count is 7, exactly the rest of the
            // text.
            if (endPosition < 1)
            {
                if (!matchCase)
                {
                    // textToFind is reassigned in lowercase form so that the comparison and the
                    // later SelectionLength both use the lowered needle.
                    textToFind = textToFind.ToLower();
                    index = this.TextBox1.Text.ToLower().IndexOf(textToFind, startPosition, this.TextBox1.Text.Length - startPosition);
                }
                else
                {
                    index = this.TextBox1.Text.IndexOf(textToFind, startPosition, this.TextBox1.Text.Length - startPosition);
                }
            }
            else if (!matchCase)
            {
                textToFind = textToFind.ToLower();
                index = this.TextBox1.Text.ToLower().IndexOf(textToFind, startPosition, endPosition);
            }
            else
            {
                index = this.TextBox1.Text.IndexOf(textToFind, startPosition, endPosition);
            }
            // Focus comes before setting the selection so the highlight shows in the editor.
            // Scrolling to the match is left to the caller.
            if (index > -1 && highlightText)
            {
                this.TextBox1.Focus();
                this.TextBox1.SelectionStart = index;
                this.TextBox1.SelectionLength = textToFind.Length;
            }
            return index;
        }

        /// <summary>
        /// Stores the working directory in the hidden TextBox3. It then writes "True" or "False"
        /// into checkfile, since Conversions.ToString turns a Boolean into those words, and that
        /// write fires checkfile_TextChanged.
        /// </summary>
        private void Form1_Load(object sender, EventArgs e)
        {
            this.TextBox3.Text = Environment.CurrentDirectory;
            this.checkfile.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\gta_sa.exe"));
        }

        private void Button3_Click(object sender, EventArgs e)
        {
            // Always searches from index 0 over the whole text without case matching, so repeated
            // clicks land on the same first match. ScrollToCaret then brings the selection into
            // view.
            this.SearchText(this.TextBox2.Text, 0, this.TextBox1.TextLength, true, false);
            this.TextBox1.ScrollToCaret();
        }

        private void Button4_Click(object sender, EventArgs e)
        {
            // The exists check is written to unic as "True" or "False" and read back with
            // ToBoolean to choose the branch.
            this.unic.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\data\weapon.dat"));
            if (Conversions.ToBoolean(this.unic.Text))
            {
                this.FileReader = new StreamReader(Environment.CurrentDirectory + @"\data\weapon.dat");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                // The stored path starts with a backslash, so Button9 and Button10 can append it
                // to the working directory to rebuild the full path. unic is then emptied again.
                this.TextBox4.Text = @"\data\weapon.dat";
                this.unic.Text = "";
            }
            else
            {
                // When the file is missing, only the message appears. TextBox1 and TextBox4 stay
                // as they were, so a later quick save still targets the file loaded earlier.
                Interaction.MsgBox("Datei wurde nicht gefunden!", MsgBoxStyle.Exclamation, "Error");
            }
        }

        private void Button5_Click(object sender, EventArgs e)
        {
            // Uses the same check, load and record sequence as Button4_Click, but for the car
            // colours file.
            this.unic.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\data\carcols.dat"));
            if (Conversions.ToBoolean(this.unic.Text))
            {
                this.FileReader = new StreamReader(Environment.CurrentDirectory + @"\data\carcols.dat");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                this.TextBox4.Text = @"\data\carcols.dat";
                this.unic.Text = "";
            }
            else
            {
                Interaction.MsgBox("Datei wurde nicht gefunden!", MsgBoxStyle.Exclamation, "Error");
            }
        }

        private void Button6_Click(object sender, EventArgs e)
        {
            // Uses the same sequence for the car mods file, recording its relative path for later
            // saves.
            this.unic.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\data\carmods.dat"));
            if (Conversions.ToBoolean(this.unic.Text))
            {
                this.FileReader = new StreamReader(Environment.CurrentDirectory + @"\data\carmods.dat");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                this.TextBox4.Text = @"\data\carmods.dat";
                this.unic.Text = "";
            }
            else
            {
                Interaction.MsgBox("Datei wurde nicht gefunden!", MsgBoxStyle.Exclamation, "Error");
            }
        }

        private void Button7_Click(object sender, EventArgs e)
        {
            // Uses the same sequence for the handling config file.
            this.unic.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\data\handling.cfg"));
            if (Conversions.ToBoolean(this.unic.Text))
            {
                this.FileReader = new StreamReader(Environment.CurrentDirectory + @"\data\handling.cfg");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                this.TextBox4.Text = @"\data\handling.cfg";
                this.unic.Text = "";
            }
            else
            {
                Interaction.MsgBox("Datei wurde nicht gefunden!", MsgBoxStyle.Exclamation, "Error");
            }
        }

        private void Button8_Click(object sender, EventArgs e)
        {
            // Uses the same sequence for the vehicles definition file.
            this.unic.Text = Conversions.ToString(MyProject.Computer.FileSystem.FileExists(Environment.CurrentDirectory + @"\data\vehicles.ide"));
            if (Conversions.ToBoolean(this.unic.Text))
            {
                this.FileReader = new StreamReader(Environment.CurrentDirectory + @"\data\vehicles.ide");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                this.TextBox4.Text = @"\data\vehicles.ide";
                this.unic.Text = "";
            }
            else
            {
                Interaction.MsgBox("Datei wurde nicht gefunden!", MsgBoxStyle.Exclamation, "Error");
            }
        }

        /// <summary>
        /// Writes the editor text as a backup and overwrites any earlier one, because append is
        /// false. With no file recorded in TextBox4, it writes to untitledwork.txt in the working
        /// directory. Otherwise it appends ".bak" to the recorded path, so \data\handling.cfg
        /// becomes data\handling.cfg.bak under the working directory.
        /// </summary>
        private void Button10_Click(object sender, EventArgs e)
        {
            StreamWriter writer;
            if (this.TextBox4.Text == "")
            {
                writer = new StreamWriter(Environment.CurrentDirectory + @"\untitledwork.txt", false);
                writer.Write(this.TextBox1.Text);
                writer.Close();
            }
            else
            {
                writer = new StreamWriter(Environment.CurrentDirectory + this.TextBox4.Text + ".bak", false);
                writer.Write(this.TextBox1.Text);
                writer.Close();
            }
        }

        private void Button1_Click_1(object sender, EventArgs e)
        {
            // Cancelling the dialog leaves the editor and TextBox4 unchanged.
            if (this.OpenFileDialog1.ShowDialog() == DialogResult.OK)
            {
                this.FileReader = new StreamReader(this.OpenFileDialog1.FileName);
                // Replace removes the working directory from the chosen path, so a file beneath it
                // becomes a relative path starting with a backslash that Button9 and Button10 can
                // reuse. A file anywhere else keeps its full path unchanged.
                this.TextBox4.Text = this.OpenFileDialog1.FileName.Replace(Environment.CurrentDirectory, "");
                this.TextBox1.Text = this.FileReader.ReadToEnd();
                this.FileReader.Close();
                // The .bak copy is written from the text just read, before any editing, so it
                // holds the file as it was on disk. It sits next to the chosen file and overwrites
                // any existing .bak there.
                StreamWriter writer = new StreamWriter(this.OpenFileDialog1.FileName + ".bak", false);
                writer.Write(this.TextBox1.Text);
                writer.Close();
            }
        }

        /// <summary>
        /// Writes the editor text to the path picked in the dialog, overwriting that file. TextBox4
        /// is not updated, so later quick saves and backups still use the previously recorded path.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            if (this.SaveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                StreamWriter writer = new StreamWriter(this.SaveFileDialog1.FileName, false);
                writer.Write(this.TextBox1.Text);
                writer.Close();
            }
        }

        private void Button9_Click(object sender, EventArgs e)
        {
            // Overwrites the recorded file at the working directory plus TextBox4, or
            // untitledwork.txt there when nothing has been loaded.
            StreamWriter writer = new StreamWriter(Environment.CurrentDirectory + (this.TextBox4.Text == "" ? @"\untitledwork.txt" : this.TextBox4.Text), false);
            writer.Write(this.TextBox1.Text);
            writer.Close();
        }

        private void Button15_Click(object sender, EventArgs e)
        {
            // Cut moves the selected text to the clipboard. Focus then returns from the clicked
            // button to the editor so typing can continue.
            this.TextBox1.Cut();
            this.TextBox1.Focus();
        }

        /// <summary>
        /// This runs when Form1_Load writes the check result, and only the exact string "False"
        /// produced by Conversions.ToString triggers it. The message is shown first, then the
        /// fixed-file loaders (Button4 to Button8), quick save and backup are disabled. The
        /// dialog-based Button1 and Button2 stay usable.
        /// </summary>
        private void checkfile_TextChanged(object sender, EventArgs e)
        {
            if (this.checkfile.Text == "False")
            {
                Interaction.MsgBox("Editor ist nicht in Haupt-Ordner GTA SA platziert. Einige Funktionen sind deaktiviert.", MsgBoxStyle.Exclamation, "Error");
                this.Button4.Enabled = false;
                this.Button5.Enabled = false;
                this.Button6.Enabled = false;
                this.Button7.Enabled = false;
                this.Button8.Enabled = false;
                this.Button9.Enabled = false;
                this.Button10.Enabled = false;
                // Also disables Button1 on the default Form4 instance, which is reached through
                // MyProject.Forms; Button16 shows that same instance.
                MyProject.Forms.Form4.Button1.Enabled = false;
            }
        }

        private void Button11_Click(object sender, EventArgs e)
        {
            base.Show();
        }

        private void Button12_Click(object sender, EventArgs e)
        {
        }

        private void Button13_Click(object sender, EventArgs e)
        {
            // Paste replaces the current selection in the editor, or inserts at the caret, with
            // the clipboard text.
            this.TextBox1.Paste();
            this.TextBox1.Focus();
        }

        private void Button14_Click(object sender, EventArgs e)
        {
            // Copies the selection to the clipboard without changing the text, then returns focus
            // to the editor.
            this.TextBox1.Copy();
            this.TextBox1.Focus();
        }

        private void Button16_Click(object sender, EventArgs e)
        {
            // Shows the default Form4 instance, the one whose Button1 may have been disabled by
            // checkfile_TextChanged.
            MyProject.Forms.Form4.Show();
        }

        private void Button17_Click(object sender, EventArgs e)
        {
            // Hide keeps this instance and its text alive, so showing the form again restores the
            // editor as it was.
            base.Hide();
        }

        private void Button11_Click_1(object sender, EventArgs e)
        {
            // Empties the editor but leaves TextBox4 as it was. A quick save right after this
            // therefore writes empty text to the recorded file.
            this.TextBox1.Clear();
            this.TextBox1.Focus();
        }
    }
}
