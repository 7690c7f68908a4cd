using System.Collections.Generic;
using System.Linq;
using System.IO;

namespace PhoneBook.Classes
{
    public class SerializationController
    {
        private List<Person> people = new List<Person>();

        public void Save(string path)
        {
            //Open a file with the given path
            using (var w = System.Xml.XmlWriter.Create(path + @"\PhoneBook\settings.xml"))
            {
                //Create the xml serialize with the source data
                var root = new System.Xml.Serialization.XmlRootAttribute("People");
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(Person), root);

                //Each object will be serialized one by one with specific values in class
                foreach (Person person in people)
                {
                    // Each person is written as its own People element onto the same writer.
                    serializer.Serialize(w, person);
                }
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
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(Person), root);

                //Each object will be saved one by one in this case, into the people, a Person List
                //Untill there is no awaiting reader
                do
                {
                    // Each call reads one People element; the loop then advances the reader to
                    // look for the next.
                    var obj = (Person)serializer.Deserialize(r);
                    people.Add(obj);
                }
                while (r.Read());
            }
            catch
            {
                // Any failure ends the load quietly, keeping whatever people were already added
                // before it.
                return;
            }
            finally
            {
                fs.Close();
                r.Close();
            }
        }
    }
}
