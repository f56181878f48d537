/*
 * Writes a namespace line from the NameSpace parameter, then a comment that includes the parameter
 * named Missing.
 */
using PelnoBex.BaseServices.Generator;

namespace PridaDor
{
    public class Template
    {
        public void GenerateCode(ref BaseGenerator Generator)
        {
            Generator.WriteLine("namespace " + Generator.Parameters("NameSpace"));
            Generator.Write("// " + Generator.Parameters("Missing") + "end");
        }
    }
}
