' Stand-in: members to come.
