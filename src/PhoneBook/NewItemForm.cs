/*
 * Dialog that gathers one contact's name, phone, address, email and birthday; callers read them
 * through the Item properties, and the constructor flag only picks the title.
 */
using System;
using System.Windows.Forms;

namespace PhoneBook
{
    internal partial class NewItemForm : Form
    {
        public string ItemID = string.Empty;
        bool NewItem = false;

        public NewItemForm(bool newItem)
        {
            InitializeComponent();
            NewItem = newItem;
            // Shows when the dialog was built, not when it is submitted.
            labelRegDate.Text = DateTime.Now.ToString();
            this.Text = NewItem ? "Add New Item" : "Edit Item";
            // Pressing Enter clicks Submit, whose DialogResult of OK closes the dialog.
            AcceptButton = buttonNewItemSubmit;
            DialogResult = DialogResult.OK;
        }

        /// <summary>
        /// Each Item property reads its control directly when called.
        /// </summary>
        public string ItemName
        {
            get { return textBoxNewItemName.Text; }
        }
        public string ItemPhone
        {
            get { return textBoxNewItemPhone.Text; }
        }
        public string ItemAddress
        {
            get { return textBoxNewItemAddress.Text; }
        }
        public string ItemEmail
        {
            get { return textBoxNewItemEmail.Text; }
        }
        public DateTime ItemBirthday
        {
            get { return dateTimePickerNewItemBirthday.Value; }
        }
    }
}
