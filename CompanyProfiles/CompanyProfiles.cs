/*
 * Defines two public string constants; being const, they can be used as attribute arguments.
 */
namespace CompanyProfiles
{
    public class CompanyProfiles
    {
        public const string AssemblyCompany = "Zallanex Electric";
        public const string AssemblyCopyright = "Copyright © 2019 Zallanex Electric Systems USA, Inc.";
    }
}
