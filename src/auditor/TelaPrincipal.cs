/*
 * Provides a single window where the user types evidence into a rich text box, inserts pictures
 * from image files and saves the result to a file they choose. InitializeComponent builds the
 * controls and wires the two toolbar buttons. The insert handler routes each picture through the
 * clipboard into the text box. The save handler writes the box's current content.
 */
using System;
using System.IO;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using Auditor.Properties;

namespace Auditor
{
	public class TelaPrincipal : System.Windows.Forms.Form
	{
		public TelaPrincipal()
		{
			InitializeComponent();
		}

		MemoryStream userInput = new MemoryStream();

		private System.Windows.Forms.RichTextBox txtEvidencias;
		private System.Windows.Forms.SaveFileDialog Salvar;
		private System.Windows.Forms.Button btnGravar;
		private System.Windows.Forms.Button btnInsertImage;
		private System.Windows.Forms.OpenFileDialog openFileDialog1;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		private void groupBox1_Enter(object sender, System.EventArgs e)
		{

		}

		private void label3_Click(object sender, System.EventArgs e)
		{

		}

		private void textBox1_TextChanged(object sender, System.EventArgs e)
		{

		}

		private void label5_Click(object sender, System.EventArgs e)
		{

		}

		private void textBox1_TextChanged_1(object sender, System.EventArgs e)
		{

		}

		private void label7_Click(object sender, System.EventArgs e)
		{

		}

		private void textBox1_TextChanged_2(object sender, System.EventArgs e)
		{

		}

		private void label8_Click(object sender, System.EventArgs e)
		{

		}

		private void btnGravar_Click(object sender, System.EventArgs e)
		{
			// A new dialog is built on every click, so the Salvar field plays no part here.
			SaveFileDialog saveToWord = new SaveFileDialog();
			saveToWord.DefaultExt = "*.doc";
			saveToWord.Filter = "Word Files|*.doc";
			saveToWord.InitialDirectory = Directory.GetCurrentDirectory();
			// With overwrite prompting off, choosing an existing file replaces it without asking.
			saveToWord.OverwritePrompt = false;
			// Nothing is written if the user cancels or the name is empty.
			if (saveToWord.ShowDialog() == DialogResult.OK && saveToWord.FileName.Length > 0)
			{
				// The file is written as rich text, pictures included, even though the extension
				// offered is .doc.
				this.txtEvidencias.SaveFile(saveToWord.FileName, RichTextBoxStreamType.RichText);
			}
		}

		#region Dispose

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Child components are released only on an explicit dispose, not from a finalizer.
			if (disposing)
			{				
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}



		#endregion

		/// <summary>
		/// The constructor runs this before the form is shown, and it attaches the button click
		/// handlers.
		/// </summary>
		private void InitializeComponent()
		{
			this.txtEvidencias = new System.Windows.Forms.RichTextBox();
			this.Salvar = new System.Windows.Forms.SaveFileDialog();
			this.btnGravar = new System.Windows.Forms.Button();
			this.btnInsertImage = new System.Windows.Forms.Button();
			this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
			this.SuspendLayout();
			// 
			// txtEvidencias
			// 
			this.txtEvidencias.Anchor = ((AnchorStyles)(((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)); 
			this.txtEvidencias.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.txtEvidencias.Location = new System.Drawing.Point(12, 33);
			this.txtEvidencias.Name = "txtEvidencias";
			this.txtEvidencias.Size = new System.Drawing.Size(760, 385);
			this.txtEvidencias.TabIndex = 5;
			this.txtEvidencias.Text = "";
			// 
			// btnGravar
			// 
			this.btnGravar.Image = global::Auditor.Properties.Resources.Save_16x;
			this.btnGravar.Location = new System.Drawing.Point(13, 4);
			this.btnGravar.Name = "btnGravar";
			this.btnGravar.Size = new System.Drawing.Size(34, 23);
			this.btnGravar.TabIndex = 6;
			this.btnGravar.UseVisualStyleBackColor = true;
			this.btnGravar.Click += new System.EventHandler(this.btnGravar_Click);
			// 
			// btnInsertImage
			// 
			this.btnInsertImage.Image = global::Auditor.Properties.Resources.ImageBrowser_16x;
			this.btnInsertImage.Location = new System.Drawing.Point(53, 4);
			this.btnInsertImage.Name = "btnInsertImage";
			this.btnInsertImage.Size = new System.Drawing.Size(34, 23);
			this.btnInsertImage.TabIndex = 7;
			this.btnInsertImage.UseVisualStyleBackColor = true;
			this.btnInsertImage.Click += new System.EventHandler(this.btnInsertImage_Click);
			// 
			// openFileDialog1
			// 
			this.openFileDialog1.FileName = "openFileDialog1";
			// 
			// TelaPrincipal
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(784, 450);
			this.Controls.Add(this.btnInsertImage);
			this.Controls.Add(this.btnGravar);
			this.Controls.Add(this.txtEvidencias);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow;
			this.Name = "TelaPrincipal";
			this.ShowIcon = false;
			this.Text = "Auditor 4.0 [Imersão RPA] www.bramevan.com.br";
			this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.ResumeLayout(false);
		}

		private void btnInsertImage_Click(object sender, EventArgs e)
		{

			openFileDialog1.Filter = "Images |*.bmp;*.jpg;*.png;*.gif;*.ico";
			openFileDialog1.Multiselect = false;
			// Clearing the name keeps the designer's default text from showing as a preselected
			// file.
			openFileDialog1.FileName = "";
			if (openFileDialog1.ShowDialog() == DialogResult.OK)
			{
				// The rich text box embeds pictures only through a paste, so the image goes onto
				// the clipboard first; this replaces whatever the user had copied. The image is
				// disposed after the paste, so the file is not kept locked.
				using (Image image = Image.FromFile(openFileDialog1.FileName))
				{
					Clipboard.SetImage(image);
					this.txtEvidencias.Paste();
				}
				this.txtEvidencias.Focus();
				return;
			}

			// Focus returns to the text box whether or not a file was chosen.
			this.txtEvidencias.Focus();
		}
	}

}
