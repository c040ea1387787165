using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace MissionCommander
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class AddAaaForm : System.Windows.Forms.Form
    {

        //Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes sure the base form is disposed even if disposing the
            // component container throws.
            try
            {
                // components stays null when the designer added no container-owned components, so
                // it is checked before use.
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        //Wird vom Windows Form-Designer benötigt.
        private System.ComponentModel.IContainer components;

        //Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
        //Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.btnClose = new System.Windows.Forms.Button();
            this.cboCountry = new System.Windows.Forms.ComboBox();
            this.picFlag = new System.Windows.Forms.PictureBox();
            this.cboType1 = new System.Windows.Forms.ComboBox();
            this.cboObjectives = new System.Windows.Forms.ComboBox();
            this.lblType1 = new System.Windows.Forms.Label();
            this.lblObjectives = new System.Windows.Forms.Label();
            this.cboType2 = new System.Windows.Forms.ComboBox();
            this.lblType2 = new System.Windows.Forms.Label();
            this.btnPlace = new System.Windows.Forms.Button();
            this.lblFRandomeName = new System.Windows.Forms.Label();
            this.numNameStart1 = new System.Windows.Forms.NumericUpDown();
            this.numNameStart2 = new System.Windows.Forms.NumericUpDown();
            this.numNameEnd2 = new System.Windows.Forms.NumericUpDown();
            this.numNameEnd1 = new System.Windows.Forms.NumericUpDown();
            ((System.ComponentModel.ISupportInitialize)this.picFlag).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameStart1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameStart2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameEnd2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameEnd1).BeginInit();
            this.SuspendLayout();
            //
            //btnClose
            //
            this.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.btnClose.Location = new System.Drawing.Point(774, 263);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 0;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            //
            //cboCountry
            //
            this.cboCountry.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cboCountry.FormattingEnabled = true;
            this.cboCountry.Location = new System.Drawing.Point(142, 29);
            this.cboCountry.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.cboCountry.Name = "cboCountry";
            this.cboCountry.Size = new System.Drawing.Size(240, 33);
            this.cboCountry.TabIndex = 4;
            //
            //picFlag
            //
            this.picFlag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.picFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.picFlag.Location = new System.Drawing.Point(21, 22);
            this.picFlag.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.picFlag.Name = "picFlag";
            this.picFlag.Size = new System.Drawing.Size(68, 43);
            this.picFlag.TabIndex = 128;
            this.picFlag.TabStop = false;
            //
            //cboType1
            //
            this.cboType1.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cboType1.FormattingEnabled = true;
            this.cboType1.Location = new System.Drawing.Point(142, 150);
            this.cboType1.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.cboType1.Name = "cboType1";
            this.cboType1.Size = new System.Drawing.Size(450, 33);
            this.cboType1.TabIndex = 129;
            //
            //cboObjectives
            //
            this.cboObjectives.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cboObjectives.FormattingEnabled = true;
            this.cboObjectives.Location = new System.Drawing.Point(142, 68);
            this.cboObjectives.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.cboObjectives.Name = "cboObjectives";
            this.cboObjectives.Size = new System.Drawing.Size(240, 33);
            this.cboObjectives.TabIndex = 130;
            //
            //lblType1
            //
            this.lblType1.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblType1.Location = new System.Drawing.Point(16, 154);
            this.lblType1.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblType1.Name = "lblType1";
            this.lblType1.Size = new System.Drawing.Size(126, 25);
            this.lblType1.TabIndex = 131;
            this.lblType1.Text = "AAA Type 1";
            //
            //lblObjectives
            //
            this.lblObjectives.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblObjectives.Location = new System.Drawing.Point(16, 71);
            this.lblObjectives.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblObjectives.Name = "lblObjectives";
            this.lblObjectives.Size = new System.Drawing.Size(118, 25);
            this.lblObjectives.TabIndex = 132;
            this.lblObjectives.Text = "Objectives";
            //
            //cboType2
            //
            this.cboType2.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.cboType2.FormattingEnabled = true;
            this.cboType2.Location = new System.Drawing.Point(142, 189);
            this.cboType2.Margin = new System.Windows.Forms.Padding(4, 3, 4, 3);
            this.cboType2.Name = "cboType2";
            this.cboType2.Size = new System.Drawing.Size(450, 33);
            this.cboType2.TabIndex = 133;
            //
            //lblType2
            //
            this.lblType2.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblType2.Location = new System.Drawing.Point(16, 193);
            this.lblType2.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblType2.Name = "lblType2";
            this.lblType2.Size = new System.Drawing.Size(126, 25);
            this.lblType2.TabIndex = 134;
            this.lblType2.Text = "AAA Type 2";
            //
            //btnPlace
            //
            this.btnPlace.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.btnPlace.Location = new System.Drawing.Point(142, 238);
            this.btnPlace.Name = "btnPlace";
            this.btnPlace.Size = new System.Drawing.Size(272, 32);
            this.btnPlace.TabIndex = 137;
            this.btnPlace.Text = "Place Battalion on all";
            this.btnPlace.UseVisualStyleBackColor = true;
            //
            //lblFRandomeName
            //
            this.lblFRandomeName.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.lblFRandomeName.Location = new System.Drawing.Point(599, 119);
            this.lblFRandomeName.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblFRandomeName.Name = "lblFRandomeName";
            this.lblFRandomeName.Size = new System.Drawing.Size(247, 25);
            this.lblFRandomeName.TabIndex = 138;
            this.lblFRandomeName.Text = "Random Name between";
            //
            //numNameStart1
            //
            this.numNameStart1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.numNameStart1.Location = new System.Drawing.Point(616, 152);
            this.numNameStart1.Maximum = new decimal(new int[] { 4000, 0, 0, 0 });
            this.numNameStart1.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numNameStart1.Name = "numNameStart1";
            this.numNameStart1.Size = new System.Drawing.Size(67, 29);
            this.numNameStart1.TabIndex = 139;
            this.numNameStart1.Value = new decimal(new int[] { 1000, 0, 0, 0 });
            //
            //numNameStart2
            //
            this.numNameStart2.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.numNameStart2.Location = new System.Drawing.Point(616, 191);
            this.numNameStart2.Maximum = new decimal(new int[] { 4000, 0, 0, 0 });
            this.numNameStart2.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numNameStart2.Name = "numNameStart2";
            this.numNameStart2.Size = new System.Drawing.Size(67, 29);
            this.numNameStart2.TabIndex = 140;
            this.numNameStart2.Value = new decimal(new int[] { 3000, 0, 0, 0 });
            //
            //numNameEnd2
            //
            this.numNameEnd2.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.numNameEnd2.Location = new System.Drawing.Point(754, 191);
            this.numNameEnd2.Maximum = new decimal(new int[] { 4000, 0, 0, 0 });
            this.numNameEnd2.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numNameEnd2.Name = "numNameEnd2";
            this.numNameEnd2.Size = new System.Drawing.Size(67, 29);
            this.numNameEnd2.TabIndex = 142;
            this.numNameEnd2.Value = new decimal(new int[] { 4000, 0, 0, 0 });
            //
            //numNameEnd1
            //
            this.numNameEnd1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            this.numNameEnd1.Location = new System.Drawing.Point(754, 152);
            this.numNameEnd1.Maximum = new decimal(new int[] { 4000, 0, 0, 0 });
            this.numNameEnd1.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
            this.numNameEnd1.Name = "numNameEnd1";
            this.numNameEnd1.Size = new System.Drawing.Size(67, 29);
            this.numNameEnd1.TabIndex = 141;
            this.numNameEnd1.Value = new decimal(new int[] { 2000, 0, 0, 0 });
            //
            //AddAaaForm
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(861, 298);
            this.Controls.Add(this.numNameEnd2);
            this.Controls.Add(this.numNameEnd1);
            this.Controls.Add(this.numNameStart2);
            this.Controls.Add(this.numNameStart1);
            this.Controls.Add(this.lblFRandomeName);
            this.Controls.Add(this.btnPlace);
            this.Controls.Add(this.cboType2);
            this.Controls.Add(this.lblType2);
            this.Controls.Add(this.cboType1);
            this.Controls.Add(this.cboObjectives);
            this.Controls.Add(this.lblType1);
            this.Controls.Add(this.lblObjectives);
            this.Controls.Add(this.picFlag);
            this.Controls.Add(this.cboCountry);
            this.Controls.Add(this.btnClose);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D;
            this.Name = "AddAaaForm";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.Text = " Add AAA";
            ((System.ComponentModel.ISupportInitialize)this.picFlag).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameStart1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameStart2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameEnd2).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.numNameEnd1).EndInit();
            this.ResumeLayout(false);
        }
        /// <summary>
        /// Each control is held in a backing field behind a property, so assigning a control can
        /// also wire up its event handlers.
        /// </summary>
        private Button _btnClose;

        /// <summary>
        /// Properties without event handling only store the control. The Synchronized setter takes
        /// a lock on the form instance during assignment.
        /// </summary>
        internal virtual Button btnClose
        {
            get { return _btnClose; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _btnClose = value; }
        }

        private ComboBox _cboCountry;

        /// <summary>
        /// The setter moves the SelectedIndexChanged handler from the old combo box to the new one.
        /// Replacing the control this way never leaves a handler on a discarded box or attaches it
        /// twice.
        /// </summary>
        internal virtual ComboBox cboCountry
        {
            get { return _cboCountry; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { EventHandler EventHandler = cboCountry_SelectedIndexChanged;
                if (_cboCountry != null)
                {
                    // This unhooks the same handler delegate from the old control before the field
                    // is overwritten.
                    _cboCountry.SelectedIndexChanged -= EventHandler;
                }

                _cboCountry = value;
                if (_cboCountry != null)
                {
                    // The handler is attached in the setter, so InitializeComponent wires it as
                    // soon as it assigns the control.
                    _cboCountry.SelectedIndexChanged += EventHandler;
                }
            }
        }

        private PictureBox _picFlag;

        internal virtual PictureBox picFlag
        {
            get { return _picFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _picFlag = value; }
        }

        private ComboBox _cboType1;

        /// <summary>
        /// This follows the same rewiring pattern, so choosing a first type can enable or reset the
        /// second type box.
        /// </summary>
        internal virtual ComboBox cboType1
        {
            get { return _cboType1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { EventHandler EventHandler = cboType1_SelectedIndexChanged;
                if (_cboType1 != null)
                {
                    _cboType1.SelectedIndexChanged -= EventHandler;
                }

                _cboType1 = value;
                if (_cboType1 != null)
                {
                    _cboType1.SelectedIndexChanged += EventHandler;
                }
            }
        }

        private ComboBox _cboObjectives;

        /// <summary>
        /// The same rewiring keeps the Place button caption in step with the chosen objective kind.
        /// </summary>
        internal virtual ComboBox cboObjectives
        {
            get { return _cboObjectives; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { EventHandler EventHandler = cboObjectives_SelectedIndexChanged;
                if (_cboObjectives != null)
                {
                    _cboObjectives.SelectedIndexChanged -= EventHandler;
                }

                _cboObjectives = value;
                if (_cboObjectives != null)
                {
                    _cboObjectives.SelectedIndexChanged += EventHandler;
                }
            }
        }

        private Label _lblType1;

        internal virtual Label lblType1
        {
            get { return _lblType1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblType1 = value; }
        }

        private Label _lblObjectives;

        internal virtual Label lblObjectives
        {
            get { return _lblObjectives; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblObjectives = value; }
        }

        private ComboBox _cboType2;

        internal virtual ComboBox cboType2
        {
            get { return _cboType2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboType2 = value; }
        }

        private Label _lblType2;

        internal virtual Label lblType2
        {
            get { return _lblType2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblType2 = value; }
        }

        private Button _btnPlace;

        internal virtual Button btnPlace
        {
            get { return _btnPlace; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { EventHandler EventHandler = btnPlace_Click;
                if (_btnPlace != null)
                {
                    _btnPlace.Click -= EventHandler;
                }

                _btnPlace = value;
                if (_btnPlace != null)
                {
                    _btnPlace.Click += EventHandler;
                }
            }
        }

        private Label _lblFRandomeName;

        internal virtual Label lblFRandomeName
        {
            get { return _lblFRandomeName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblFRandomeName = value; }
        }

        private NumericUpDown _numNameStart1;

        internal virtual NumericUpDown numNameStart1
        {
            get { return _numNameStart1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _numNameStart1 = value; }
        }

        private NumericUpDown _numNameStart2;

        internal virtual NumericUpDown numNameStart2
        {
            get { return _numNameStart2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _numNameStart2 = value; }
        }

        private NumericUpDown _numNameEnd2;

        internal virtual NumericUpDown numNameEnd2
        {
            get { return _numNameEnd2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _numNameEnd2 = value; }
        }

        private NumericUpDown _numNameEnd1;

        internal virtual NumericUpDown numNameEnd1
        {
            get { return _numNameEnd1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _numNameEnd1 = value; }
        }

        /// <summary>
        /// A helper used for name cleanup and for converting objective types between text and
        /// numbers.
        /// </summary>
        private BMSUtils.CampLib L = new BMSUtils.CampLib();
        /// <summary>
        /// This is the team index chosen in cboCountry. It is used as the owner for new battalions
        /// and when filtering objectives and checking names.
        /// </summary>
        private int Country;
    }
}
