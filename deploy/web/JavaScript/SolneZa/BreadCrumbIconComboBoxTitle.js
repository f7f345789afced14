// Script the master pages link (224 UI/MasterPage.vb) for the menu and bread-crumb search. The source
// holds none of it: this is its plainest form, empty.
