using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Xml.Linq;

namespace QUATATIX.My
{
    [EditorBrowsable(EditorBrowsableState.Never)]
    [GeneratedCode("MyTemplate", "11.0.0.0")]
    internal class MyApplication : Microsoft.VisualBasic.ApplicationServices.ApplicationBase
    {
        [DebuggerNonUserCode]
        public MyApplication() : base()
        {
        }
    }
}

namespace QUATATIX.My
{
    [DebuggerNonUserCode]
    [EditorBrowsable(EditorBrowsableState.Never)]
    internal sealed partial class InternalXmlHelper
    {
        [EditorBrowsable(EditorBrowsableState.Never)]
        private InternalXmlHelper()
        {
        }

        [SpecialName]
        public static string get_Value(System.Collections.Generic.IEnumerable<XElement> source)
        {
            foreach (var x in source)
                return x.Value;
            return null;
        }

        [SpecialName]
        public static void set_Value(System.Collections.Generic.IEnumerable<XElement> source, string value)
        {
            foreach (var x in source)
            {
                x.Value = value;
                break;
            }
        }

        [SpecialName]
        public static string get_AttributeValue(System.Collections.Generic.IEnumerable<XElement> source, XName name)
        {
            foreach (var x in source)
                return (string)x.Attribute(name);
            return null;
        }

        [SpecialName]
        public static void set_AttributeValue(System.Collections.Generic.IEnumerable<XElement> source, XName name, string value)
        {
            foreach (var x in source)
            {
                x.SetAttributeValue(name, value);
                break;
            }
        }

        [SpecialName]
        public static string get_AttributeValue(XElement source, XName name)
        {
            return (string)source.Attribute(name);
        }

        [SpecialName]
        public static void set_AttributeValue(XElement source, XName name, string value)
        {
            source.SetAttributeValue(name, value);
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XAttribute CreateAttribute(XName name, object value)
        {
            if (value == null)
                return null;
            return new XAttribute(name, value);
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XAttribute CreateNamespaceAttribute(XName name, XNamespace ns)
        {
            var attr = new XAttribute(name, ns.NamespaceName);
            attr.AddAnnotation(ns);
            return attr;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static object RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, System.Collections.Generic.List<XAttribute> attributes, object obj)
        {
            if (obj != null)
            {
                XElement elem = obj as XElement;
                if (elem != null)
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, elem);
                System.Collections.IEnumerable enumerable = obj as System.Collections.IEnumerable;
                if (enumerable != null)
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, enumerable);
            }
            return obj;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static XElement RemoveNamespaceAttributes(string[] inScopePrefixes, XNamespace[] inScopeNs, System.Collections.Generic.List<XAttribute> attributes, XElement e)
        {
            if (e != null)
            {
                XAttribute currentAttribute = e.FirstAttribute;
                while (currentAttribute != null)
                {
                    XAttribute nextAttribute = currentAttribute.NextAttribute;
                    if (currentAttribute.IsNamespaceDeclaration)
                    {
                        XNamespace ns = currentAttribute.Annotation<XNamespace>();
                        string localName = currentAttribute.Name.LocalName;
                        if (ns != null)
                        {
                            if (inScopePrefixes != null && inScopeNs != null)
                            {
                                int endIndex = inScopePrefixes.Length - 1;
                                for (int i = 0; i <= endIndex; i++)
                                {
                                    string aPrefix = inScopePrefixes[i];
                                    XNamespace aNs = inScopeNs[i];
                                    if (localName.Equals(aPrefix))
                                    {
                                        if (ns == aNs)
                                            currentAttribute.Remove();
                                        currentAttribute = null;
                                        break;
                                    }
                                }
                            }
                            if (currentAttribute != null && attributes != null)
                            {
                                int endIndex = attributes.Count - 1;
                                for (int i = 0; i <= endIndex; i++)
                                {
                                    XAttribute attr = attributes[i];
                                    string aName = attr.Name.LocalName;
                                    XNamespace aNs = attr.Annotation<XNamespace>();
                                    if (aNs != null)
                                    {
                                        if (localName.Equals(aName))
                                        {
                                            if (ns == aNs)
                                                currentAttribute.Remove();
                                            currentAttribute = null;
                                            break;
                                        }
                                    }
                                }
                            }
                            if (currentAttribute != null)
                            {
                                currentAttribute.Remove();
                                attributes.Add(currentAttribute);
                            }
                        }
                    }
                    currentAttribute = nextAttribute;
                }
            }
            return e;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        [DebuggerNonUserCode]
        private sealed class RemoveNamespaceAttributesClosure
        {
            private readonly string[] m_inScopePrefixes;
            private readonly XNamespace[] m_inScopeNs;
            private readonly System.Collections.Generic.List<XAttribute> m_attributes;

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal RemoveNamespaceAttributesClosure(string[] inScopePrefixes, XNamespace[] inScopeNs, System.Collections.Generic.List<XAttribute> attributes)
            {
                m_inScopePrefixes = inScopePrefixes;
                m_inScopeNs = inScopeNs;
                m_attributes = attributes;
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal XElement ProcessXElement(XElement elem)
            {
                return RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal object ProcessObject(object obj)
            {
                XElement elem = obj as XElement;
                if (elem != null)
                    return RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);
                return obj;
            }
        }
    }
}

namespace QUATATIX.My
{
    [EditorBrowsable(EditorBrowsableState.Advanced)]
    [GeneratedCode("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0")]
    internal sealed class MySettings : System.Configuration.ApplicationSettingsBase
    {
        private static MySettings defaultInstance = ((MySettings)(System.Configuration.ApplicationSettingsBase.Synchronized(new MySettings())));

        [DebuggerNonUserCode]
        public MySettings() : base()
        {
        }

        public static MySettings Default => defaultInstance;
    }
}
