/*
 * Declares an attribute class with one string field, applicable to assemblies and classes.
 */
namespace DrareRen.Skater
{
    using System;

    [AttributeUsage(AttributeTargets.Assembly | AttributeTargets.Class)]
    public class Skater_NET_Obfuscator_26022015163724 : Attribute
    {
        /// <summary>
        /// Being a public field, it can be set as a named argument where the attribute is applied.
        /// </summary>
        public string acx;
    }
}
