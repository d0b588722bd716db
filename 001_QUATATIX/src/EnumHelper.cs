using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;

namespace QUATATIX
{
    // helper class will be to perform some operations on Enum like getting the Description attached
    // to Enum and converting the enum to IList type.

    public sealed class EnumHelper
    {
        // to display in drop downs we are going to add attributes to items

        public const string DisplayMember = "Value";
        // this is the name of the field that points to the keys
        public const string ValueMember = "Key";

        /// <summary>
        /// Private so the class is only used through its static members.
        /// </summary>
        private EnumHelper()
        {
        }

        // get desc for a enume item passed
        // if description is not there then returns the item
        public static string GetDescription(Enum value)
        {
            EnumDescriptionAttribute[] attributes;
            string result;
            FieldInfo fi;
            if (value is null)
                throw new ArgumentNullException("value");
            // Get the description for enum
            result = value.ToString();
            // GetField looks up the member by the name ToString gives. A value that matches no
            // named member gives a numeric name, fi is then null and the next line throws
            // NullReferenceException.
            fi = value.GetType().GetField(result);
            attributes = (EnumDescriptionAttribute[])fi.GetCustomAttributes(typeof(EnumDescriptionAttribute), false);
            // AllowMultiple is false, so at most one description is found; without one the member
            // name is returned.
            if (attributes != null && attributes.Length > 0)
                result = attributes[0].Description;
            // returns the description
            return result;

            // NOTE: it is always better for enums to have a description. this is just for
            // placing just the item itself even if description is not there
        }

        #region "to check if particular item is optional"

        /// <summary>
        /// Reads the optional flag from the item's EnumDescription; members without the attribute
        /// count as not optional.
        /// </summary>
        public static bool GetIsOptional(Enum value)
        {
            EnumDescriptionAttribute[] attributes;
            FieldInfo fi;
            bool IsOpt = default;
            if (value is null)
                throw new ArgumentNullException("value");
            fi = value.GetType().GetField(value.ToString());
            attributes = (EnumDescriptionAttribute[])fi.GetCustomAttributes(typeof(EnumDescriptionAttribute), false);
            if (attributes != null && attributes.Length > 0)
                IsOpt = attributes[0].isOptional;
            return IsOpt;
        }

        #endregion

        // converting to ilist
        public static IList ToList(Type type, bool ShowOptional = false)
        {
            Array array;
            ArrayList list;
            Enum em;
            if (type is null)
                throw new ArgumentNullException("type");
            // create our list
            list = new ArrayList();
            // gets the array of elements
            array = Enum.GetValues(type);
            // lets pupulate the list for display
            foreach (var currentEm in array)
            {
                // Enum.GetValues returns boxed members in ascending order of their underlying
                // value, so lists follow the numeric order, not the declaration order.
                em = (Enum)currentEm;
                // With ShowOptional false, members such as an "Any" entry marked optional are left
                // out, so a filter combo can offer them and an edit combo can hide them.
                if (ShowOptional)
                    list.Add(new KeyValuePair<Enum, string>(em, GetDescription(em)));
                else if (!GetIsOptional(em))
                    list.Add(new KeyValuePair<Enum, string>(em, GetDescription(em)));
            }

            // Each item is a KeyValuePair whose Key is the enum member and whose Value is the
            // label, matching ValueMember and DisplayMember for data binding.
            return list;
        }
    }

    // our custom description attribute
    [AttributeUsage(AttributeTargets.Enum | AttributeTargets.Field, AllowMultiple = false)]
    public sealed class EnumDescriptionAttribute : Attribute
    {
        /// <summary>
        /// Set only in the constructor; a null description is stored as given and returned by
        /// GetDescription.
        /// </summary>
        private string m_description;
        private bool m_Optional = false;

        public string Description => m_description;

        // WARNING: while using this customised enum description always provide isOptional 
        // field .... it defaults to false. which means that this will be visible if we call
        // ToList method

        public EnumDescriptionAttribute(string description, bool isOptional = false)
        {
            m_description = description;
            m_Optional = isOptional;
        }


        public bool isOptional => m_Optional;
    }
}
