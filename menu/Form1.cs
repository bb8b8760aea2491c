/*
 * Runs a small always-on-top launcher bar of seven picture-box icons, each of which starts its own
 * executable from the startup folder when clicked. The constructor fills the shared lines array
 * from a language file picked by a registry value. Load indexes that array for tooltips, so the
 * constructor must finish first. Load also checks registry setup values and may start another
 * executable and close the bar; it then extends glass over the client area, loads the icon images
 * and applies registry options. Paint reapplies glass, hovering lifts an icon, and presses on the
 * form drag it or open its system menu.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace menu {
    /// <summary>
    /// Controls are held in underscore fields and reached through same-named properties. The icon
    /// setters attach the event handlers, so a control must be assigned through its property, not
    /// its field, or it will raise no events into this form.
    /// </summary>
    [DesignerGenerated]
    public class Form1 : System.Windows.Forms.Form {
        /// <summary>
        /// Holds the tooltip, both timers and the context menu, since they were created with it as
        /// owner; Dispose releases them all through it. The picture boxes and panel are child
        /// controls and are disposed with the form instead.
        /// </summary>
        private System.ComponentModel.IContainer components;

        [AccessedThroughProperty("ToolTip1")]
        private System.Windows.Forms.ToolTip _ToolTip1;

        [AccessedThroughProperty("PictureBox1")]
        private System.Windows.Forms.PictureBox _PictureBox1;

        [AccessedThroughProperty("PictureBox2")]
        private System.Windows.Forms.PictureBox _PictureBox2;

        [AccessedThroughProperty("PictureBox3")]
        private System.Windows.Forms.PictureBox _PictureBox3;

        [AccessedThroughProperty("PictureBox4")]
        private System.Windows.Forms.PictureBox _PictureBox4;

        [AccessedThroughProperty("Timer1")]
        private System.Windows.Forms.Timer _Timer1;

        [AccessedThroughProperty("Timer2")]
        private System.Windows.Forms.Timer _Timer2;

        [AccessedThroughProperty("PictureBox5")]
        private System.Windows.Forms.PictureBox _PictureBox5;

        [AccessedThroughProperty("PictureBox6")]
        private System.Windows.Forms.PictureBox _PictureBox6;

        [AccessedThroughProperty("Panel1")]
        private System.Windows.Forms.Panel _Panel1;

        [AccessedThroughProperty("ContextMenuStrip1")]
        private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip1;

        [AccessedThroughProperty("PictureBox7")]
        private System.Windows.Forms.PictureBox _PictureBox7;

        private string pic;
        /// <summary>
        /// Holds one entry per line of the language file, addressed by fixed zero-based positions,
        /// so lines[94] is the file's 95th line. Reordering or inserting lines in a language file
        /// shifts every tooltip after that point.
        /// </summary>
        private string[] lines;
        private bool moveIM;

        /// <summary>
        /// Rectangle has four int fields in a row, the same layout as the four-int margins
        /// structure this function reads, so it marshals straight across by reference.
        /// </summary>
        [DllImport("dwmapi.dll", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Auto, EntryPoint = "DwmExtendFrameIntoClientArea", ExactSpelling = false, PreserveSig = true, SetLastError = false)]
        public static extern int DwmExtendFrameIntoClientArea(IntPtr hWnd, ref Rectangle pMarinset);

        /// <summary>
        /// Callers pass 0 by reference for lParam, and the handle as an int, because that is the
        /// shape this declaration takes.
        /// </summary>
        [DllImport("user32", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Ansi, EntryPoint = "SendMessageA", ExactSpelling = true, PreserveSig = true, SetLastError = true)]
        public static extern int SendMessage(int hwnd, int wMsg, int wParam, ref int lParam);

        /// <summary>
        /// Clicking gives the form mouse capture; releasing it first lets the following title-bar
        /// message start a window move instead of the form keeping the mouse.
        /// </summary>
        [DllImport("user32", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Ansi, EntryPoint = "ReleaseCapture", ExactSpelling = true, PreserveSig = true, SetLastError = true)]
        public static extern void ReleaseCapture();

        /// <summary>
        /// With bRevert 0 this returns the window's current system menu handle as an int, which the
        /// caller casts back to IntPtr for TrackPopupMenu.
        /// </summary>
        [DllImport("user32", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Ansi, EntryPoint = "GetSystemMenu", ExactSpelling = true, PreserveSig = true, SetLastError = true)]
        private static extern int GetSystemMenu(IntPtr hwnd, int bRevert);

        /// <summary>
        /// Both nReserved and lprc are passed as 0 by the caller; the return value is the chosen
        /// command because of the flag the caller passes.
        /// </summary>
        [DllImport("user32", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Ansi, EntryPoint = "TrackPopupMenu", ExactSpelling = true, PreserveSig = true, SetLastError = true)]
        private static extern int TrackPopupMenu(IntPtr hMenu, int wFlags, int x, int y, int nReserved, IntPtr hwnd, int lprc);

        /// <summary>
        /// Writes a nonzero value into enabledptr when desktop composition is on; the caller starts
        /// it at 0 so it stays 0 if nothing is written.
        /// </summary>
        [DllImport("dwmapi.dll", CallingConvention = CallingConvention.StdCall, CharSet = System.Runtime.InteropServices.CharSet.Auto, EntryPoint = "DwmIsCompositionEnabled", ExactSpelling = false, PreserveSig = true, SetLastError = false)]
        public static extern void DwmIsCompositionEnabled(ref int enabledptr);

        public Form1() {
            this.Paint += new System.Windows.Forms.PaintEventHandler(form1_Paint);
            Load += new System.EventHandler(Form1_Load);
            this.MouseDown += new System.Windows.Forms.MouseEventHandler(Form1_MouseDown);
            // The language file is read before the controls exist, so a missing file throws out of
            // the constructor and the bar never appears; with no language stored yet the English
            // file is read, and Load sends the user to setup. The file is decoded as UTF-16
            // (Encoding.Unicode) and read once. Tooltips later index into it, so it must have at
            // least 216 lines.
            lines = System.IO.File.ReadAllLines(Application.StartupPath + "\\Language\\" + My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\Language", "Language", "en.lng"), System.Text.Encoding.Unicode);
            InitializeComponent();
        }

        /// <summary>
        /// Disposes the owned components only on an explicit dispose, and the finally block makes
        /// sure the base form's cleanup still runs if that throws.
        /// </summary>
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing) {
            try {
                if (disposing && components != null) components.Dispose();
            }
            finally {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Lays out the bar: a 411 by 97 client area filled by Panel1, holding seven 50 by 50
        /// zoomed icons at top 25, spaced 56 pixels apart (50 wide plus a 6-pixel gap). Their left
        /// edges run 11, 67, 123, 179, 235, 291 and 347, so the last ends at 397, 14 pixels short
        /// of the right edge. BeginInit and SuspendLayout hold back layout and image work until all
        /// properties are set, and are closed by the matching EndInit and ResumeLayout calls at the
        /// end.
        /// </summary>
        [DebuggerStepThrough]
        private void InitializeComponent() {
            this.components = (new System.ComponentModel.Container());
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            this.ToolTip1 = (new System.Windows.Forms.ToolTip(this.components));
            this.PictureBox1 = (new System.Windows.Forms.PictureBox());
            this.PictureBox2 = (new System.Windows.Forms.PictureBox());
            this.PictureBox3 = (new System.Windows.Forms.PictureBox());
            this.PictureBox4 = (new System.Windows.Forms.PictureBox());
            this.Timer1 = (new System.Windows.Forms.Timer(this.components));
            this.Timer2 = (new System.Windows.Forms.Timer(this.components));
            this.PictureBox5 = (new System.Windows.Forms.PictureBox());
            this.PictureBox6 = (new System.Windows.Forms.PictureBox());
            this.Panel1 = (new System.Windows.Forms.Panel());
            this.ContextMenuStrip1 = (new System.Windows.Forms.ContextMenuStrip(this.components));
            this.PictureBox7 = (new System.Windows.Forms.PictureBox());
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox6)).BeginInit();
            this.Panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox7)).BeginInit();
            this.SuspendLayout();
            this.PictureBox1.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox1.Location = new System.Drawing.Point(11, 25);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new System.Drawing.Size(50, 50);
            this.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox1.TabIndex = 0;
            this.PictureBox1.TabStop = false;

            this.PictureBox2.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox2.Location = new System.Drawing.Point(67, 25);
            this.PictureBox2.Name = "PictureBox2";
            this.PictureBox2.Size = new System.Drawing.Size(50, 50);
            this.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox2.TabIndex = 1;
            this.PictureBox2.TabStop = false;

            this.PictureBox3.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox3.Location = new System.Drawing.Point(123, 25);
            this.PictureBox3.Name = "PictureBox3";
            this.PictureBox3.Size = new System.Drawing.Size(50, 50);
            this.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox3.TabIndex = 2;
            this.PictureBox3.TabStop = false;

            this.PictureBox4.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox4.Location = new System.Drawing.Point(179, 25);
            this.PictureBox4.Name = "PictureBox4";
            this.PictureBox4.Size = new System.Drawing.Size(50, 50);
            this.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox4.TabIndex = 3;
            this.PictureBox4.TabStop = false;

            this.Timer1.Interval = 1;

            Timer2.Interval = 1;

            this.PictureBox5.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox5.Location = new System.Drawing.Point(235, 25);
            this.PictureBox5.Name = "PictureBox5";
            this.PictureBox5.Size = new System.Drawing.Size(50, 50);
            this.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox5.TabIndex = 5;
            this.PictureBox5.TabStop = false;

            this.PictureBox6.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox6.Location = new System.Drawing.Point(291, 25);
            this.PictureBox6.Name = "PictureBox6";
            this.PictureBox6.Size = new System.Drawing.Size(50, 50);
            this.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox6.TabIndex = 6;
            this.PictureBox6.TabStop = false;

            this.Panel1.ContextMenuStrip = this.ContextMenuStrip1;
            this.Panel1.Controls.Add(this.PictureBox7);
            this.Panel1.Controls.Add(this.PictureBox6);
            this.Panel1.Controls.Add(this.PictureBox1);
            this.Panel1.Controls.Add(this.PictureBox5);
            this.Panel1.Controls.Add(this.PictureBox2);
            this.Panel1.Controls.Add(this.PictureBox4);
            this.Panel1.Controls.Add(this.PictureBox3);
            this.Panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Panel1.Location = new System.Drawing.Point(0, 0);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new System.Drawing.Size(411, 97);
            this.Panel1.TabIndex = 7;

            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.Size = new System.Drawing.Size(61, 4);

            this.PictureBox7.BackColor = System.Drawing.Color.Transparent;
            this.PictureBox7.Location = new System.Drawing.Point(347, 25);
            this.PictureBox7.Name = "PictureBox7";
            this.PictureBox7.Size = new System.Drawing.Size(50, 50);
            this.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            this.PictureBox7.TabIndex = 7;
            this.PictureBox7.TabStop = false;

            this.AllowDrop = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(411, 97);
            this.Controls.Add(this.Panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "Form1";
            this.Text = "menu";
            this.TopMost = true;
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox5)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox6)).EndInit();
            this.Panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox7)).EndInit();
            this.ResumeLayout(false);
        }

        internal virtual System.Windows.Forms.ToolTip ToolTip1 {
            [DebuggerNonUserCode]
            get { return _ToolTip1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set { _ToolTip1 = value; }
        }

        /// <summary>
        /// The setter works in three steps: detach handlers from the old box, store the new one,
        /// and attach the same handlers to it. Reassigning the property therefore never leaves a
        /// handler subscribed twice or left on a replaced box.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PictureBox1 {
            [DebuggerNonUserCode]
            get { return _PictureBox1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                // Fresh delegates are built on each call, yet the -= lines below still remove the
                // earlier ones, because delegates with the same target and method compare equal.
                EventHandler MouseHover = new EventHandler(this.PictureBox1_MouseHover);
                MouseEventHandler MouseDown = new MouseEventHandler(this.PictureBox1_MouseDown);
                EventHandler Click = new EventHandler(this.PictureBox1_Click);
                EventHandler MouseLeave = new EventHandler(this.PictureBox1_MouseLeave);
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox1_MouseMove);
                // On the first assignment, from InitializeComponent, the field is still null, so
                // there is nothing to detach.
                if (_PictureBox1 != null) {
                    _PictureBox1.MouseHover -= MouseHover;
                    _PictureBox1.MouseDown -= MouseDown;
                    _PictureBox1.Click -= Click;
                    _PictureBox1.MouseLeave -= MouseLeave;
                    _PictureBox1.MouseMove -= MouseMove;
                }

                // Storing between detach and attach means the old box is already unhooked before
                // the new one starts raising events into this form.
                _PictureBox1 = value;
                if (_PictureBox1 != null) {
                    _PictureBox1.MouseHover += MouseHover;
                    _PictureBox1.MouseDown += MouseDown;
                    _PictureBox1.Click += Click;
                    _PictureBox1.MouseLeave += MouseLeave;
                    _PictureBox1.MouseMove += MouseMove;
                }
            }
        }

        /// <summary>
        /// Same detach, store and attach order as PictureBox1, but only for move, leave and click;
        /// the other icons below follow this three-event pattern.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PictureBox2 {
            [DebuggerNonUserCode]
            get { return _PictureBox2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox2_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox2_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox2_Click);
                if (_PictureBox2 != null) {
                    _PictureBox2.MouseMove -= MouseMove;
                    _PictureBox2.MouseLeave -= MouseLeave;
                    _PictureBox2.Click -= Click;
                }

                _PictureBox2 = value;
                if (_PictureBox2 != null) {
                    _PictureBox2.MouseMove += MouseMove;
                    _PictureBox2.MouseLeave += MouseLeave;
                    _PictureBox2.Click += Click;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox3 {
            [DebuggerNonUserCode]
            get { return _PictureBox3; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox3_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox3_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox3_Click);
                if (_PictureBox3 != null) {
                    _PictureBox3.MouseMove -= MouseMove;
                    _PictureBox3.MouseLeave -= MouseLeave;
                    _PictureBox3.Click -= Click;
                }

                _PictureBox3 = value;
                if (_PictureBox3 != null) {
                    _PictureBox3.MouseMove += MouseMove;
                    _PictureBox3.MouseLeave += MouseLeave;
                    _PictureBox3.Click += Click;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox4 {
            [DebuggerNonUserCode]
            get { return _PictureBox4; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox4_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox4_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox4_Click);
                if (_PictureBox4 != null) {
                    _PictureBox4.MouseMove -= MouseMove;
                    _PictureBox4.MouseLeave -= MouseLeave;
                    _PictureBox4.Click -= Click;
                }

                _PictureBox4 = value;
                if (_PictureBox4 != null) {
                    _PictureBox4.MouseMove += MouseMove;
                    _PictureBox4.MouseLeave += MouseLeave;
                    _PictureBox4.Click += Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Timer Timer1 {
            [DebuggerNonUserCode]
            get { return _Timer1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set { _Timer1 = value; }
        }

        internal virtual System.Windows.Forms.Timer Timer2 {
            [DebuggerNonUserCode]
            get { return _Timer2; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set { _Timer2 = value; }
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox5 {
            [DebuggerNonUserCode]
            get { return _PictureBox5; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox5_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox5_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox5_Click);
                if (_PictureBox5 != null) {
                    _PictureBox5.MouseMove -= MouseMove;
                    _PictureBox5.MouseLeave -= MouseLeave;
                    _PictureBox5.Click -= Click;
                }

                _PictureBox5 = value;
                if (_PictureBox5 != null) {
                    _PictureBox5.MouseMove += MouseMove;
                    _PictureBox5.MouseLeave += MouseLeave;
                    _PictureBox5.Click += Click;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox6 {
            [DebuggerNonUserCode]
            get { return _PictureBox6; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox6_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox6_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox6_Click);
                if (_PictureBox6 != null) {
                    _PictureBox6.MouseMove -= MouseMove;
                    _PictureBox6.MouseLeave -= MouseLeave;
                    _PictureBox6.Click -= Click;
                }

                _PictureBox6 = value;
                if (_PictureBox6 != null) {
                    _PictureBox6.MouseMove += MouseMove;
                    _PictureBox6.MouseLeave += MouseLeave;
                    _PictureBox6.Click += Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Panel Panel1 {
            [DebuggerNonUserCode]
            get { return _Panel1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set { _Panel1 = value; }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip1 {
            [DebuggerNonUserCode]
            get { return _ContextMenuStrip1; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set { _ContextMenuStrip1 = value; }
        }

        /// <summary>
        /// The seventh icon follows the same three-event pattern; its tooltip comes from a
        /// different part of the language file than the first six.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PictureBox7 {
            [DebuggerNonUserCode]
            get { return _PictureBox7; }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set {
                MouseEventHandler MouseMove = new MouseEventHandler(this.PictureBox7_MouseMove);
                EventHandler MouseLeave = new EventHandler(this.PictureBox7_MouseLeave);
                EventHandler Click = new EventHandler(this.PictureBox7_Click);
                if (_PictureBox7 != null) {
                    _PictureBox7.MouseMove -= MouseMove;
                    _PictureBox7.MouseLeave -= MouseLeave;
                    _PictureBox7.Click -= Click;
                }

                _PictureBox7 = value;
                if (_PictureBox7 != null) {
                    _PictureBox7.MouseMove += MouseMove;
                    _PictureBox7.MouseLeave += MouseLeave;
                    _PictureBox7.Click += Click;
                }
            }
        }

        /// <summary>
        /// Runs the setup gate first, in its own try block, so a failure there is reported but does
        /// not stop the glass, image and option setup that follows.
        /// </summary>
        private void Form1_Load(object sender, System.EventArgs e) {
            try {
                // Passing "" as the default makes a missing value read as an empty string, which
                // the check below treats as no language chosen.
                string language = Conversions.ToString(My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\Language", "Language", ""));
                string reg = Conversions.ToString(My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\reg", "reg", null));
                // The non-short-circuit | evaluates both sides, so reg is always converted; a
                // non-numeric stored value throws and ends up in the catch below.
                if ((language.Length == 0) | (Conversions.ToDouble(reg) == 0)) {
                    // Hands off to a sibling executable in the startup folder, then closes this
                    // bar.
                    Process.Start(Application.StartupPath + "\\primary window.exe");
                    Close();
                }
            } catch (Exception ex) {
                // Shows the exception text with a suffix marking it as coming from the setup gate.
                Interaction.MsgBox(ex.Message + "(global error)");
            }

            // Always-on-top is the default here; the stored option read below can only switch it
            // off.
            TopMost = true;
            try {
                // The Rectangle is passed as the four DWM margins in field order (left, right,
                // top, bottom), so only the top margin is set, to the whole form height. A form of
                // height 97 gets a 97-pixel top margin, which covers the full client area.
                Rectangle margins = new Rectangle(0, 0, Height, 0);
                DwmExtendFrameIntoClientArea(Handle, ref margins);

                // Each icon loads from a fixed file in the startup folder. A missing or unreadable
                // file throws, and the rest of this try block (the remaining images, the version
                // write and both options) is skipped.
                PictureBox1.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL1.png");
                PictureBox2.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL2.png");
                PictureBox3.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL3.png");
                PictureBox4.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL4.png");
                PictureBox5.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL5.png");
                PictureBox6.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL6.png");
                PictureBox7.Image = new Bitmap(Application.StartupPath + "\\menu image\\IL7.png");

                // Records this program's assembly version under the shared settings key on each
                // load.
                My.MyProject.Computer.Registry.SetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\other", "ver menu", My.MyProject.Application.Info.Version);
                // The late-bound comparison converts a string value to a number before comparing,
                // so both a stored 0 and a stored "0" turn always-on-top off.
                if (Operators.ConditionalCompareObjectEqual(My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\menu", "top most", null), 0, false))
                    TopMost = false;
                if (Operators.ConditionalCompareObjectEqual(My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\velrivan.5.x\\menu", "ToolTip", null), 1, false)) {
                    ToolTip1.SetToolTip(PictureBox1, lines[94]);
                    ToolTip1.SetToolTip(PictureBox2, lines[95]);
                    ToolTip1.SetToolTip(PictureBox3, lines[96]);
                    ToolTip1.SetToolTip(PictureBox4, lines[97]);
                    ToolTip1.SetToolTip(PictureBox5, lines[98]);
                    ToolTip1.SetToolTip(PictureBox6, lines[99]);
                    ToolTip1.SetToolTip(PictureBox7, lines[215]);
                }
            } catch (Exception ex) {
                // Errors are shown as an information box and the bar stays open with whatever had
                // been set up before the failure.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        /// <summary>
        /// This runs on every paint, so glass is reapplied whenever composition is turned back on
        /// while the bar is open. With composition active the background is black, because DWM
        /// draws black client pixels in the extended frame as glass. Without composition the
        /// background falls back to the plain window colour (a form takes no transparent one).
        /// </summary>
        public void form1_Paint(object sender, System.Windows.Forms.PaintEventArgs e) {
            int enabled = 0;
            DwmIsCompositionEnabled(ref enabled);
            // The glass margin is recomputed from the current Height on each paint, so it keeps
            // covering the form if its height changes.
            if (enabled > 0) {
                Rectangle margins = new Rectangle(0, 0, this.Height, 0);
                DwmExtendFrameIntoClientArea(this.Handle, ref margins);
                BackColor = Color.Black;
            } else {
                BackColor = SystemColors.Control;
            }
        }

        /// <summary>
        /// A left press drags the bar by its body, since it has no usable title area of its own. A
        /// right press opens the system menu. The two checks are separate ifs, but a press has only
        /// one button, so at most one branch runs.
        /// </summary>
        private void Form1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {
            int lParam;
            // Dragging is skipped while maximized, because a maximized window cannot be moved this
            // way.
            if (e.Button == System.Windows.Forms.MouseButtons.Left & (WindowState != System.Windows.Forms.FormWindowState.Maximized)) {
                ReleaseCapture();
                lParam = 0;
                // 161 is WM_NCLBUTTONDOWN and 2 is HTCAPTION, so Windows treats the press as one
                // on the title bar and runs its normal window-move loop until the button is
                // released.
                SendMessage((int)this.Handle, 161, 2, ref lParam);
            }
            if (e.Button == System.Windows.Forms.MouseButtons.Right) {

                // A right click opens the window's system menu at the cursor. 0x100
                // (TPM_RETURNCMD) returns the chosen command, which is sent as WM_SYSCOMMAND
                // (0x112), as Windows does for its own system menu.
                lParam = 0;
                SendMessage((int)this.Handle, 0x112, TrackPopupMenu((IntPtr)GetSystemMenu(this.Handle, 0), 0x100, Cursor.Position.X, Cursor.Position.Y, 0, this.Handle, 0), ref lParam);
            }
        }

        private void PictureBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e) {

        }

        private void PictureBox1_MouseHover(object sender, System.EventArgs e) {
        }

        /// <summary>
        /// Lifts the icon while the pointer is over it: Top goes to 10 here and back to 20 on
        /// leave, a 10-pixel rise. The designer places icons at 25, so the first hover moves an
        /// icon up 15 pixels.
        /// </summary>
        private void PictureBox1_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox1.Top = 10;
            ShowHandCursor();
        }

        /// <summary>
        /// Starts a sibling executable from the startup folder; a failure to start, such as a
        /// missing file, is reported and the bar stays open. Each icon's click handler below
        /// follows this pattern with its own executable.
        /// </summary>
        private void PictureBox1_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\madly calculator aero.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        /// <summary>
        /// Drops the icon back to 20 and restores the normal pointer once the mouse has left.
        /// </summary>
        private void PictureBox1_MouseLeave(object sender, System.EventArgs e) {
            PictureBox1.Top = 20;
            ShowDefaultCursor();
        }

        private void PictureBox2_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\converter.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox2_MouseLeave(object sender, System.EventArgs e) {
            PictureBox2.Top = 20;
            ShowDefaultCursor();
        }

        /// <summary>
        /// Both Top and the cursor are set on each move, not once on entry, so the icon stays
        /// lifted and the hand stays shown while the pointer is over it.
        /// </summary>
        private void PictureBox2_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox2.Top = 10;
            ShowHandCursor();
        }

        private void PictureBox3_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\Reference material.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox3_MouseLeave(object sender, System.EventArgs e) {
            PictureBox3.Top = 20;
            ShowDefaultCursor();
        }

        private void PictureBox3_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox3.Top = 10;
            ShowHandCursor();
        }

        private void PictureBox4_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\help.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox4_MouseLeave(object sender, System.EventArgs e) {
            PictureBox4.Top = 20;
            ShowDefaultCursor();
        }

        private void PictureBox4_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox4.Top = 10;
            ShowHandCursor();
        }

        private void PictureBox5_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\madly easy math.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox5_MouseLeave(object sender, System.EventArgs e) {
            PictureBox5.Top = 20;
            ShowDefaultCursor();
        }

        private void PictureBox5_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox5.Top = 10;
            ShowHandCursor();
        }

        private void PictureBox6_Click(object sender, System.EventArgs e) {
            try {
                // The sixth icon launches the updater executable from the same folder.
                Process.Start(Application.StartupPath + "\\update velrivan.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox6_MouseLeave(object sender, System.EventArgs e) {
            PictureBox6.Top = 20;
            ShowDefaultCursor();
        }

        private void PictureBox6_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox6.Top = 10;
            ShowHandCursor();
        }

        /// <summary>
        /// Cursor.Current only holds until the next mouse message resets it, which is why each
        /// MouseMove handler sets it again instead of setting it once.
        /// </summary>
        private void ShowHandCursor() {
            Cursor.Current = Cursors.Hand;
        }

        /// <summary>
        /// Sets the default pointer straight away on leave, not waiting for the next mouse message
        /// to reset it.
        /// </summary>
        private void ShowDefaultCursor() {
            Cursor.Current = Cursors.Default;
        }

        /// <summary>
        /// The seventh icon launches the settings executable; like the others, a start failure only
        /// shows a message.
        /// </summary>
        private void PictureBox7_Click(object sender, System.EventArgs e) {
            try {
                Process.Start(Application.StartupPath + "\\Setting velrivan.exe");
            } catch (Exception ex) {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Information);
            }
        }

        private void PictureBox7_MouseLeave(object sender, System.EventArgs e) {
            PictureBox7.Top = 20;
            ShowDefaultCursor();
        }

        /// <summary>
        /// Same lift and hand cursor as the other icons, keeping the row consistent on hover.
        /// </summary>
        private void PictureBox7_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e) {
            PictureBox7.Top = 10;
            ShowHandCursor();
        }
    }
}
