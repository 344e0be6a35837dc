using System.Drawing;
using System.Diagnostics;
using System.Windows.Forms;

namespace Project1
{
	partial class Form1 : System.Windows.Forms.Form
	{
		
		
		
		#region "Code généré par le Concepteur Windows Form "
		private System.ComponentModel.IContainer components;
		public System.Windows.Forms.ToolTip ToolTip1;

		bool fTerminateCalled;

		//Cette méthode remplace la méthode Dispose de la classe de base pour nettoyer la liste des composants.
		protected override void Dispose(bool Disposing)
		{
			if (Disposing)
			{
				if (!fTerminateCalled)
				{
					Form_Terminate_Renamed();
					fTerminateCalled = true;
				}
				if ((components != null))
				{
					components.Dispose();
				}
			}
			base.Dispose(Disposing);
		}
		//REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
		//Elle peut être modifiée en utilisant le Concepteur Windows Form.
		//Ne la modifiez pas en utilisant l'éditeur de code.
        [System.Diagnostics.DebuggerStepThrough()]private void  InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.ToolTip1 = new System.Windows.Forms.ToolTip(components);
			this.TB_Uref = new System.Windows.Forms.TextBox();
			this.Timer1 = new System.Windows.Forms.Timer(components);
			this.Shape1 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.SuspendLayout();
			this.TB_Uref.AcceptsReturn = true;
			this.TB_Uref.AutoSize = false;
			this.TB_Uref.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.TB_Uref.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.TB_Uref.Cursor = System.Windows.Forms.Cursors.IBeam;
			this.TB_Uref.Font = new System.Drawing.Font("Arial", 11.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte) (0)));
			this.TB_Uref.ForeColor = System.Drawing.Color.FromArgb(128, 128, 255);
			this.TB_Uref.Location =  new System.Drawing.Point(128, 160);
			this.TB_Uref.MaxLength = 0;
			this.TB_Uref.Name = "TB_Uref";
			this.TB_Uref.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.TB_Uref.Size = new System.Drawing.Size(49, 25);
			this.TB_Uref.TabIndex = 2;
			this.TB_Uref.Text = "2.048";
			this.Timer1.Enabled = false;
			this.Timer1.Interval = 500;
			this.Shape1.BackColor = System.Drawing.Color.Transparent;
			this.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.Shape1.Location =  new System.Drawing.Point(48, 152);
			this.Shape1.Name = "Shape1";
			this.Shape1.Size = new System.Drawing.Size(137, 41);
			this.Shape1.TabIndex = 3;
			this.Label2.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.Label2.Cursor = System.Windows.Forms.Cursors.Default;
			this.Label2.Font = new System.Drawing.Font("Arial", 11.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte) (0)));
			this.Label2.ForeColor = System.Drawing.Color.FromArgb(128, 128, 255);
			this.Label2.Location =  new System.Drawing.Point(56, 160);
			this.Label2.Name = "Label2";
			this.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.Label2.Size = new System.Drawing.Size(65, 25);
			this.Label2.TabIndex = 1;
			this.Label2.Text = "Uref (V) =";
			this.Label1.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.Label1.Cursor = System.Windows.Forms.Cursors.Default;
			this.Label1.Font = new System.Drawing.Font("Arial", 72f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte) (0)));
			this.Label1.ForeColor = System.Drawing.Color.FromArgb(128, 128, 255);
			this.Label1.Location =  new System.Drawing.Point(40, 24);
			this.Label1.Name = "Label1";
			this.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.Label1.Size = new System.Drawing.Size(489, 97);
			this.Label1.TabIndex = 0;
			this.Label1.Text = "Label1";
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.ClientSize = new System.Drawing.Size(448, 211);
            this.Controls.AddRange(new System.Windows.Forms.Control[] { this.TB_Uref,  this.Shape1,  this.Label2,  this.Label1});
			this.Location =  new System.Drawing.Point(11, 30);
			this.Name = "Form1";
			this.Text = "Conversion analogique numérique 12 bits";
			this.ResumeLayout(false);
		}
		#endregion "Code généré par le Concepteur Windows Form "
	}
}
