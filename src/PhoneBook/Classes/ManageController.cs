/*
 * Reacts to the phone book form's button events. Adding builds a Person from the event's values,
 * appends it to a list this controller owns, and hands the whole list back to the form to redraw.
 */
using PhoneBook.Classes;
using System.Collections.Generic;
using System.Linq;

namespace PhoneBook.Classes
{
    internal class ManageController
    {
        FormPhoneBook form;
        List<Person> people = new List<Person>();

        public ManageController(FormPhoneBook form)
        {
            this.form = form;
            // Subscribing here means one controller handles each click once; calling SubscribeForm
            // again would attach every handler a second time.
            SubscribeForm(form);
        }

        //Listening to events
        public void SubscribeForm(FormPhoneBook form)
        {
            form.AddClicked += form_AddClicked;
            form.DeleteClicked += form_DeleteClicked;
            form.UpdateClicked += form_UpdateClicked;
        }

        private void form_AddClicked(object sender, AddPersonEventArgs e)
        {
            //Make a person from the value receives from Form
            Person person = new Person();
            person.Name = e.Name;
            person.Phone = e.Phone;
            person.Address = e.Address;
            person.Email = e.Email;
            person.Birthday = e.Birthday;

            //Update the view with the list of people
            people.Add(person);
            // The whole list is passed each time, not just the new person.
            form.UpdateView(people);
        }

        private void form_DeleteClicked(object sender, DeletePersonEventArgs e)
        {

        }

        private void form_UpdateClicked(object sender, UpdatePersonEventArgs e)
        {

        }
    }
}
