using System.Collections.Generic;
using System.Linq;
using System.IO;

namespace PhoneBook.Classes
{
    public class SerializationController
    {
        private List<Person> people = new List<Person>();

        public List<Person> People { get => people; }

        public void Save(string path)
        {
            //Open a file with the given path
            using (var w = System.Xml.XmlWriter.Create(path + @"\PhoneBook\settings.xml"))
            {
                //Create the xml serialize with the source data
                var root = new System.Xml.Serialization.XmlRootAttribute("People");
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(List<Person>), root);

                //The whole list is serialized as one People element, a Person element for each person
                serializer.Serialize(w, people);
            }
        }

        public void Load(string path)
        {
            //Open the file with the given path
            FileStream fs = File.OpenRead(path);

            //Create the xml reader from the file
            System.Xml.XmlReader r = System.Xml.XmlReader.Create(fs);

            try
            {
                //Create the xml serializer with the source data from the reader
                var root = new System.Xml.Serialization.XmlRootAttribute("People");
                // The root name must match the one used in Save or Deserialize throws.
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(List<Person>), root);

                //The People element holds the whole list, added after the people already in the list
                people.AddRange((List<Person>)serializer.Deserialize(r));
            }
            finally
            {
                fs.Close();
                r.Close();
            }
        }
    }
}
