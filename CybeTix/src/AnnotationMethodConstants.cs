/*
 * Three annotation methods numbered from 1; zero, the enum default, names none.
 */
namespace CybeTix
{
    public enum AnnotationMethodConstants
    {
        oc3dAnnotateValues = 1,
        oc3dAnnotateDataLabels = 2,
        oc3dAnnotateValueLabels = 3,
    }
}
