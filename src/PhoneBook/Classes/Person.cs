/*
 * Plain holder for one contact's five values, each property reading and writing its own private
 * field; the public parameterless constructor and settable properties suit XmlSerializer.
 */
using System;

namespace PhoneBook.Classes
{
    //We are going to save this data to xml with serialization
    public class Person
    {
        private string name;
        private string phone;
        private string address;
        private string email;
        private DateTime birthday;

        public string Name { get => name; set => name = value; }
        public string Phone { get => phone; set => phone = value; }
        public string Address { get => address; set => address = value; }
        public string Email { get => email; set => email = value; }
        /// <summary>
        /// A DateTime cannot be null, so an unset birthday is DateTime.MinValue.
        /// </summary>
        public DateTime Birthday { get => birthday; set => birthday = value; }
    }
}
