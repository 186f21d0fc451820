/*
 * Turns an enum value into display text: the first DescriptionAttribute text on its named field,
 * or else the value's own name.
 */
using System;
using System.Reflection;
using System.ComponentModel;

namespace JallaTor {
public static class EnumerationHelper {
    public static string GetDescription(Enum value) {
        // Undefined values and flag combinations have no field of that name, so they return null.
        FieldInfo fi = value.GetType().GetField(value.ToString());

        if (fi == null) {
            return null;
        }

        DescriptionAttribute[] attributes = (DescriptionAttribute[])fi.GetCustomAttributes(typeof(DescriptionAttribute), false);

        if (attributes.Length > 0) {
            return attributes[0].Description;
        } else {
            return value.ToString();
        }
    }
}
}
