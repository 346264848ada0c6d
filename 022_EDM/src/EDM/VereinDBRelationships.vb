' The relationships that the navigation properties of the VereinDB model (VereinDB.Designer.vb) name.
Imports System.Data.Metadata.Edm

<Assembly: EdmRelationship("VereinDBModel", "FK_Vereine_Mitglieder", "Mitglieder", RelationshipMultiplicity.One, GetType(EDM.Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(EDM.Vereine), True)>
<Assembly: EdmRelationship("VereinDBModel", "Mitgliedsliste", "Mitglieder", RelationshipMultiplicity.Many, GetType(EDM.Mitglieder), "Vereine", RelationshipMultiplicity.Many, GetType(EDM.Vereine))>
