/*
 * Declares an empty public class in the MelvaLia namespace.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using System.Security;

namespace MelvaLia
{
    public class PlaceholderClass
    {
    }
}
