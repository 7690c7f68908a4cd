namespace PhoneBook
{
    partial class NewItemForm
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(NewItemForm));
            this.labelNewItemName = new System.Windows.Forms.Label();
            this.textBoxNewItemName = new System.Windows.Forms.TextBox();
            this.textBoxNewItemPhone = new System.Windows.Forms.TextBox();
            this.labelNewItemPhone = new System.Windows.Forms.Label();
            this.textBoxNewItemAddress = new System.Windows.Forms.TextBox();
            this.labelNewItemAddress = new System.Windows.Forms.Label();
            this.textBoxNewItemEmail = new System.Windows.Forms.TextBox();
            this.labelNewItemEmail = new System.Windows.Forms.Label();
            this.labelNewItemBirthday = new System.Windows.Forms.Label();
            this.dateTimePickerNewItemBirthday = new System.Windows.Forms.DateTimePicker();
            this.buttonNewItemSubmit = new System.Windows.Forms.Button();
            this.labelRegisterDate = new System.Windows.Forms.Label();
            this.labelRegDate = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // labelNewItemName
            // 
            this.labelNewItemName.AutoSize = true;
            this.labelNewItemName.Location = new System.Drawing.Point(11, 10);
            this.labelNewItemName.Name = "labelNewItemName";
            this.labelNewItemName.Size = new System.Drawing.Size(35, 13);
            this.labelNewItemName.TabIndex = 0;
            this.labelNewItemName.Text = "Name";
            // 
            // textBoxNewItemName
            // 
            this.textBoxNewItemName.Location = new System.Drawing.Point(62, 7);
            this.textBoxNewItemName.Name = "textBoxNewItemName";
            this.textBoxNewItemName.Size = new System.Drawing.Size(217, 20);
            this.textBoxNewItemName.TabIndex = 1;
            // 
            // textBoxNewItemPhone
            // 
            this.textBoxNewItemPhone.Location = new System.Drawing.Point(62, 33);
            this.textBoxNewItemPhone.Name = "textBoxNewItemPhone";
            this.textBoxNewItemPhone.Size = new System.Drawing.Size(217, 20);
            this.textBoxNewItemPhone.TabIndex = 3;
            // 
            // labelNewItemPhone
            // 
            this.labelNewItemPhone.AutoSize = true;
            this.labelNewItemPhone.Location = new System.Drawing.Point(11, 35);
            this.labelNewItemPhone.Name = "labelNewItemPhone";
            this.labelNewItemPhone.Size = new System.Drawing.Size(38, 13);
            this.labelNewItemPhone.TabIndex = 2;
            this.labelNewItemPhone.Text = "Phone";
            // 
            // textBoxNewItemAddress
            // 
            this.textBoxNewItemAddress.Location = new System.Drawing.Point(62, 59);
            this.textBoxNewItemAddress.Name = "textBoxNewItemAddress";
            this.textBoxNewItemAddress.Size = new System.Drawing.Size(217, 20);
            this.textBoxNewItemAddress.TabIndex = 5;
            // 
            // labelNewItemAddress
            // 
            this.labelNewItemAddress.AutoSize = true;
            this.labelNewItemAddress.Location = new System.Drawing.Point(11, 62);
            this.labelNewItemAddress.Name = "labelNewItemAddress";
            this.labelNewItemAddress.Size = new System.Drawing.Size(45, 13);
            this.labelNewItemAddress.TabIndex = 4;
            this.labelNewItemAddress.Text = "Address";
            // 
            // textBoxNewItemEmail
            // 
            this.textBoxNewItemEmail.Location = new System.Drawing.Point(62, 85);
            this.textBoxNewItemEmail.Name = "textBoxNewItemEmail";
            this.textBoxNewItemEmail.Size = new System.Drawing.Size(217, 20);
            this.textBoxNewItemEmail.TabIndex = 7;
            // 
            // labelNewItemEmail
            // 
            this.labelNewItemEmail.AutoSize = true;
            this.labelNewItemEmail.Location = new System.Drawing.Point(11, 88);
            this.labelNewItemEmail.Name = "labelNewItemEmail";
            this.labelNewItemEmail.Size = new System.Drawing.Size(32, 13);
            this.labelNewItemEmail.TabIndex = 6;
            this.labelNewItemEmail.Text = "Email";
            // 
            // labelNewItemBirthday
            // 
            this.labelNewItemBirthday.AutoSize = true;
            this.labelNewItemBirthday.Location = new System.Drawing.Point(11, 118);
            this.labelNewItemBirthday.Name = "labelNewItemBirthday";
            this.labelNewItemBirthday.Size = new System.Drawing.Size(45, 13);
            this.labelNewItemBirthday.TabIndex = 8;
            this.labelNewItemBirthday.Text = "Birthday";
            // 
            // dateTimePickerNewItemBirthday
            // 
            this.dateTimePickerNewItemBirthday.Location = new System.Drawing.Point(62, 111);
            this.dateTimePickerNewItemBirthday.Name = "dateTimePickerNewItemBirthday";
            this.dateTimePickerNewItemBirthday.Size = new System.Drawing.Size(217, 20);
            this.dateTimePickerNewItemBirthday.TabIndex = 10;
            // 
            // buttonNewItemSubmit
            // 
            this.buttonNewItemSubmit.Location = new System.Drawing.Point(202, 137);
            this.buttonNewItemSubmit.Name = "buttonNewItemSubmit";
            this.buttonNewItemSubmit.Size = new System.Drawing.Size(75, 23);
            this.buttonNewItemSubmit.TabIndex = 11;
            this.buttonNewItemSubmit.Text = "Submit";
            this.buttonNewItemSubmit.UseVisualStyleBackColor = true;
            this.buttonNewItemSubmit.DialogResult = System.Windows.Forms.DialogResult.OK;
            // 
            // labelRegisterDate
            // 
            this.labelRegisterDate.AutoSize = true;
            this.labelRegisterDate.Location = new System.Drawing.Point(14, 146);
            this.labelRegisterDate.Name = "labelRegisterDate";
            this.labelRegisterDate.Size = new System.Drawing.Size(78, 13);
            this.labelRegisterDate.TabIndex = 12;
            this.labelRegisterDate.Text = "Register Date :";
            // 
            // labelRegDate
            // 
            this.labelRegDate.AutoSize = true;
            this.labelRegDate.Location = new System.Drawing.Point(98, 146);
            this.labelRegDate.Name = "labelRegDate";
            this.labelRegDate.Size = new System.Drawing.Size(50, 13);
            this.labelRegDate.TabIndex = 13;
            this.labelRegDate.Text = "RegDate";
            // 
            // NewItemForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(289, 186);
            this.Controls.Add(this.labelRegDate);
            this.Controls.Add(this.labelRegisterDate);
            this.Controls.Add(this.buttonNewItemSubmit);
            this.Controls.Add(this.dateTimePickerNewItemBirthday);
            this.Controls.Add(this.labelNewItemBirthday);
            this.Controls.Add(this.textBoxNewItemEmail);
            this.Controls.Add(this.labelNewItemEmail);
            this.Controls.Add(this.textBoxNewItemAddress);
            this.Controls.Add(this.labelNewItemAddress);
            this.Controls.Add(this.textBoxNewItemPhone);
            this.Controls.Add(this.labelNewItemPhone);
            this.Controls.Add(this.textBoxNewItemName);
            this.Controls.Add(this.labelNewItemName);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "NewItemForm";
            this.Text = "ItemForm";
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label labelNewItemName;
        private System.Windows.Forms.TextBox textBoxNewItemName;
        private System.Windows.Forms.TextBox textBoxNewItemPhone;
        private System.Windows.Forms.Label labelNewItemPhone;
        private System.Windows.Forms.TextBox textBoxNewItemAddress;
        private System.Windows.Forms.Label labelNewItemAddress;
        private System.Windows.Forms.TextBox textBoxNewItemEmail;
        private System.Windows.Forms.Label labelNewItemEmail;
        private System.Windows.Forms.Label labelNewItemBirthday;
        private System.Windows.Forms.DateTimePicker dateTimePickerNewItemBirthday;
        private System.Windows.Forms.Button buttonNewItemSubmit;
        private System.Windows.Forms.Label labelRegisterDate;
        public System.Windows.Forms.Label labelRegDate;
    }
}
