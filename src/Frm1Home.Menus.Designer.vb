Partial Class Frm1Home
    Inherits System.Windows.Forms.Form

    Friend WithEvents VaccinationsAndProceduresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MedsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ThankYousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomizationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrganizationInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalTypesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnimalSpeciesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcquisitionWaysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalBehaviorsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HealthProceduresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VaccinationTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VeterinariansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VaccinesInInventoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MedicinesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipTypesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VolunteerActivitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoCompletesCitiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeYourPasswordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckForLatestReleaseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnimalMilestonesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalHealthToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PCOsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EventPersonnelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupMembersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QueriesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnimalMilestonesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnimalHealthToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents CurrentFostersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DonationsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents MembershipsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EventPersonnelToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As ToolStripMenuItem
End Class
